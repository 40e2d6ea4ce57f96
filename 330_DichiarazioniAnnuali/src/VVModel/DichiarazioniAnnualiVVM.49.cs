/*
 * Writes the telematic CU records for one company and the income year AnnoRedditi to a
 * StreamWriter the caller has already opened. FileTelematicoCULD2025 loads the company's headers,
 * detail rows and annotations in one provider call. It then walks the headers in Progressivo
 * order, skipping any header that is missing from the optional idld selection. Each kept header
 * gets a D record through FileTelematicoCURigoD2018. Unless the correction code blocks it, each
 * detail row of that header then gets a G record: intestarigocu opens it, a long run of infofloppy
 * calls fills quadri DB, DC, DF and DN, and scrivirecord writes it with the shared recorddati.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Collections.ObjectModel;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        #region cu 2205

        /// <summary>
        /// Needs provider and AnnoRedditi ready before the call, and also TipoRettificaCU whenever
        /// idld is not null. The method writes to file770 but neither opens nor closes it, so the
        /// caller owns the stream and whatever it writes before or after. A null idld means every
        /// header of the company is written. A non-null but empty idld matches no header, so
        /// nothing at all is written.
        /// </summary>
        private void FileTelematicoCULD2025(GestioneAnagrafica.Model.Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<Model.InfoCud> idld)
        {
            var ldtestata770Source = new ObservableCollection<Model.Ldtestata770>();
            var loadDBSelectExtended = new ObservableCollection<Model.Lddettaglio770>();
            var annotazioni770Source = new ObservableCollection<Model.Annotazioni770>();
            // The three collections created just above are replaced through the out arguments.
            // Everything below therefore works on whatever GetDatiStampa returns for this company
            // and AnnoRedditi; the two null arguments are passed through unchanged. The loops that
            // follow only filter these in-memory lists by IdTestata, so headers, detail rows and
            // annotations are matched to each other through that key alone.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi,
                            out ldtestata770Source, out loadDBSelectExtended, out annotazioni770Source);

            // Declared outside the loop but reassigned for every selected header before its first
            // use. As a result, no recipient data from one header can reach the D record or the
            // progress text of the next header.
            Model.PercipienteStampa percipiente = null;
            // Company personal data is read once per call, and the same object is handed to the D
            // record of every header. If the provider data changes while the file is being built,
            // the change does not show up in later D records of the same run.
            var datiAzienda = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);

            var cessCU = new ObservableCollection<int?>(ldtestata770Source.Select(x => x.IdEstinto).Distinct());

            // Headers are processed in ascending Progressivo, so each D record and the G records
            // that follow it land in the file in that order, whatever order GetDatiStampa
            // returned. Example: headers arriving with Progressivo 3, 1, 2 are written as 1, 2, 3,
            // each followed by its own detail rows.
            foreach (var ldtestata770 in ldtestata770Source.OrderBy(x => x.Progressivo))
            {
                // A header is kept when no selection was given, or when at least one InfoCud in
                // idld has an IdTestata equal to the header's Id. Example: idld holding IdTestata
                // 5 and 9 keeps only headers 5 and 9, while a null idld keeps them all. Entries in
                // idld that match no header are never used and cause no error.
                if(idld is null ||  idld.FirstOrDefault(x => x.IdTestata == ldtestata770.Id) is not null)
                {

                    // prog holds the header's progressive number. It is the third argument of
                    // every infofloppy call for all of this header's detail rows, in every quadro.
                    var prog = ldtestata770.Progressivo;
                    // The recipient's personal data is loaded once for each header and passed to
                    // the D record. Bridator company name also feeds the progress text.
                    percipiente = provider.GetDatiAnagraficiPercipiente(ldtestata770.IdAnagrafica, AnnoRedditi);
                    // This reads a property of the object just returned, so a null result from
                    // GetDatiAnagraficiPercipiente would throw here, before any record for this
                    // header has been started.
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;

                    // The condition short-circuits: when idld is null, TipoRettificaCU is never
                    // read, so it may be unset in that case. With a selection and any code other
                    // than "R", the selected entry's ProgressivoEntratel is passed on. With code
                    // "R", or with no selection at all, the call without it is used instead.
                    if (idld != null && TipoRettificaCU.Codice != "R")
                    {
                        // Cannot be null here, because the outer condition already found a
                        // matching entry for this header whenever idld is not null. If idld holds
                        // several entries with the same IdTestata, FirstOrDefault picks the first
                        // one, and only its ProgressivoEntratel reaches the D record.
                        var id = idld.FirstOrDefault(x => x.IdTestata == ldtestata770.Id);
                        
                        // The fourth argument is null, and the header's Progressivo is passed
                        // explicitly beside the header object itself. The signature date and the
                        // selected entry's ProgressivoEntratel complete the arguments.
                        FileTelematicoCURigoD2018(azienda, percipiente, ldtestata770, null, datiAzienda, ldtestata770.Progressivo, datafirmasostituto, id.ProgressivoEntratel);
                    }
                    else
                    {
                        // Same call as above but without ProgressivoEntratel. It runs for every
                        // header when idld is null, and for selected headers when the correction
                        // code is "R".
                        FileTelematicoCURigoD2018(azienda, percipiente, ldtestata770, null, datiAzienda, ldtestata770.Progressivo, datafirmasostituto);
                    }
                    // With a selection and a correction code of "A", only the D record is written
                    // for the header, and none of bridator detail rows. Without a selection, the G
                    // records are always written.
                    if (idld == null || TipoRettificaCU.Codice != "A")
                    {
                        // A header's detail rows are written in ascending Rigo order. A header
                        // without rows produces only bridator D record.
                        foreach (var lddettaglio770 in loadDBSelectExtended.Where(x => x.IdTestata == ldtestata770.Id).OrderBy(x => x.Rigo))
                        {
                            // Called before any field of the row, with record type "G", the
                            // company tax code, the row's Rigo and the header's Progressivo. Every
                            // infofloppy call for the row sits between this call and the
                            // scrivirecord call at the end of the loop body, so new field calls
                            // belong in that span.
                            intestarigocu("G", azienda.CodiceFiscale, lddettaglio770.Rigo, ldtestata770.Progressivo);
                            // rigoattuale and progressivoattuale are class-level state describing
                            // the row being built. They are set before the first infofloppy call
                            // and reset to null right after scrivirecord, so any code that reads
                            // them outside a row's processing sees null.
                            rigoattuale = lddettaglio770.Rigo;
                            progressivoattuale = ldtestata770.Progressivo;
                            // c is 1 for the whole row and is the fourth argument of every field
                            // call in quadri DB, DC, DF and DN. The family blocks are the
                            // exception: they pass fixed numbers from 601 to 609 in that position
                            // instead.
                            var c = 1;

                            //QUADRO DB
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 1, "VP", lddettaglio770.RedditiDetrazioni);
                            // DB fields follow in ascending field number, with gaps in the
                            // numbering (12 then 21, 36 then 51, and so on). Each call passes the
                            // quadro code, the company tax code, prog, c, a field identifier, a
                            // format code and the value. None of these calls checks the value
                            // first, so empty properties reach infofloppy exactly as they are.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 2, "VP", lddettaglio770.RedditiDetrazioniTempoDeterminato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 3, "VP", lddettaglio770.RedditiPensione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 4, "VP", lddettaglio770.RedditiAssimilati);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 5, "VP", lddettaglio770.AssegniConiuge);
                            // The format code changes with the kind of property: the two day
                            // counts here use "N3", the two date properties just below use "DT",
                            // and the monetary properties around them use "VP". A new field should
                            // take the code already used for similar properties in this method.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 6, "N3", lddettaglio770.GiorniDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 7, "N3", lddettaglio770.GiorniPensione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 8, "DT", lddettaglio770.DataInizioRapportoLavoro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 9, "DT", lddettaglio770.DataFineRapportoLavoro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 10, "CB", lddettaglio770.swInForza3112);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 11, "N1", lddettaglio770.swPeriodiParticolari);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 12, "VP", lddettaglio770.RedditiInFranchi);
                            // Numbering jumps from 12 to 21 here. Fields 13 to 20 are never passed
                            // for quadro DB in this method.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 21, "VP", lddettaglio770.RitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 22, "VP", lddettaglio770.AddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 23, "VP", lddettaglio770.AddizionaleRegionaleAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 24, "VP", lddettaglio770.AddizionaleRegionaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 25, "VP", lddettaglio770.AddizionaleComunaleSaldoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 26, "VP", lddettaglio770.AddizionaleComunaleAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 27, "VP", lddettaglio770.AddizionaleComunaleSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 28, "VP", lddettaglio770.AddizionaleComunaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 29, "VP", lddettaglio770.AddizionaleComunaleAccontoAnnoSuccessivo);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 30, "VP", lddettaglio770.RitenuteIrpefSospese);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 31, "VP", lddettaglio770.AddizionaleRegionaleSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 32, "VP", lddettaglio770.AddizionaleRegionaleSospesaPerTrattenute);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 33, "VP", lddettaglio770.AddizionaleComunaleSospesaAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 34, "VP", lddettaglio770.AddizionaleComunaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 35, "VP", lddettaglio770.AddizionaleComunaleSospesaTratSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 36, "VP", lddettaglio770.AddizionaleComunaleSospesaTratAcconto);
                            // First text-valued DB field, passed with "AN". Field 53 is skipped
                            // between 52 and 54.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 51, "AN", lddettaglio770.AssistenzaFiscaleEsitoConguagli);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 52, "CB", lddettaglio770.AssistenzaFiscaleswDiretta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 54, "NP", lddettaglio770.Integrativo730);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 55, "NP", lddettaglio770.sw730Rettificativo);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 61, "VP", lddettaglio770.SaldoIrpefAPDichImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 62, "VP", lddettaglio770.SaldoIrpefAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 63, "VP", lddettaglio770.SaldoIrpefAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 64, "VP", lddettaglio770.SaldoIrpefAPDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 71, "VP", lddettaglio770.AddRegionaleAPDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 72, "VP", lddettaglio770.AddRegionaleAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 73, "VP", lddettaglio770.AddRegionaleAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 74, "VP", lddettaglio770.AddRegionaleAPDichNonRimborsato);
                            // The region code is passed with "N2", while the amounts around it use
                            // "VP". The municipal code at 85 uses "AN" instead.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 75, "N2", lddettaglio770.AddRegionaleAPDichCodiceRegione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 81, "VP", lddettaglio770.SaldoAddComunAPDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 82, "VP", lddettaglio770.SaldoAddComunAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 83, "VP", lddettaglio770.SaldoAddComunAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 84, "VP", lddettaglio770.SaldoAddComunAPDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 85, "AN", lddettaglio770.SaldoAddComunAPDichCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 91, "VP", lddettaglio770.CedolareDichiaranteImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 92, "VP", lddettaglio770.CedolareDichiaranteImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 93, "VP", lddettaglio770.CedolareSeccaDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 94, "VP", lddettaglio770.CedolareSeccaDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 101, "VP", lddettaglio770.ImpSostPremiProdDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 102, "VP", lddettaglio770.ImpostaSostPremiDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 111, "VP", lddettaglio770.AccontoTassSepDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 112, "VP", lddettaglio770.AccontoTassSeparataDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 121, "VP", lddettaglio770.PrimoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 122, "VP", lddettaglio770.SecondoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 123, "CB", lddettaglio770.swMinorAccontoIrpefDichiarante);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 124, "VP", lddettaglio770.AccontoAddizComDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 125, "AN", lddettaglio770.AccontoAddizComDichCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 126, "VP", lddettaglio770.CedolareSeccaPrimaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 127, "VP", lddettaglio770.CedolareSeccaSecondaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 128, "CB", lddettaglio770.swMinorAccontoCedolareDichiarante);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 131, "VP", lddettaglio770.AccontiSospesi);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 132, "VP", lddettaglio770.AccontoAddizionaleComunaleSospeso);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 133, "VP", lddettaglio770.CedolareSeccaAccontiSospesi);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 141, "VP", lddettaglio770.InteressiRateazioneErario);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 142, "VP", lddettaglio770.InteressiRateazioneRegione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 143, "VP", lddettaglio770.InteressiRateazioneComune);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 151, "VP", lddettaglio770.InteressiRettificaErario);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 152, "VP", lddettaglio770.InteressiRettificaRegione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 153, "VP", lddettaglio770.InteressiRettificaComune);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 161, "VP", lddettaglio770.AssistenzaFiscaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 162, "VP", lddettaglio770.AssistenzaFiscaleSospesaRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 163, "VP", lddettaglio770.AssistenzaFiscaleSospesaComunale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 164, "VP", lddettaglio770.AssistenzaFiscaleSospesaTassazioneSep);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 165, "VP", lddettaglio770.AssistenzaFiscaleSospesaImpSost);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 166, "VP", lddettaglio770.AssistenzaFiscaleSospesaCedolareLocaz);
                            // Fields 261 to 333 repeat the layout of fields 61 to 133 at an offset
                            // of 200, using the properties named for the spouse. For example, 275
                            // takes an "N2" region code as 75 does, 285 an "AN" code as 85 does,
                            // and 323 and 328 take "CB" as 123 and 128 do. Fields 161 to 166 have
                            // no counterpart in this range.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 261, "VP", lddettaglio770.SaldoIrpefAPConiugeImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 262, "VP", lddettaglio770.SaldoIrpefAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 263, "VP", lddettaglio770.SaldoIrpefAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 264, "VP", lddettaglio770.SaldoIrpefAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 271, "VP", lddettaglio770.AddRegionaleAPConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 272, "VP", lddettaglio770.AddRegionaleAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 273, "VP", lddettaglio770.AddRegionaleAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 274, "VP", lddettaglio770.AddRegionaleAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 275, "N2", lddettaglio770.AddRegionaleAPConiugeCodiceRegione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 281, "VP", lddettaglio770.SaldoAddComunAPConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 282, "VP", lddettaglio770.SaldoAddComunAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 283, "VP", lddettaglio770.SaldoAddComunAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 284, "VP", lddettaglio770.SaldoAddComunAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 285, "AN", lddettaglio770.SaldoAddComunAPConiugeCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 291, "VP", lddettaglio770.CedolareConiugeImpostaTrat);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 292, "VP", lddettaglio770.CedolareSeccaConiugeImpRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 293, "VP", lddettaglio770.CedolareSeccaConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 294, "VP", lddettaglio770.CedolareSeccaConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 301, "VP", lddettaglio770.ImpSostPremiProdConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 302, "VP", lddettaglio770.ImpostaSostPremiConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 311, "VP", lddettaglio770.AccontoTassSepConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 312, "VP", lddettaglio770.AccontoTassSeparataConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 321, "VP", lddettaglio770.PrimoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 322, "VP", lddettaglio770.SecondoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 323, "CB", lddettaglio770.swMinorAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 324, "VP", lddettaglio770.AccontoAddizComConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 325, "AN", lddettaglio770.AccontoAddizComConiugeCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 326, "VP", lddettaglio770.CedolareSeccaPrimaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 327, "VP", lddettaglio770.CedolareSeccaSecondaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 328, "CB", lddettaglio770.swMinorAccontoCedolareConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 331, "VP", lddettaglio770.AccontiSospesiConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 332, "VP", lddettaglio770.AccontoAddizionaleComunaleSospesoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 333, "VP", lddettaglio770.CedolareSeccaAccontiSospesiConiuge);
                            // Fields 341 to 352 form six code and amount pairs. Each odd field
                            // takes a code with "NP" and the following even field takes its amount
                            // with "VP". Example: 341 and 342 form the first pair, and 351 and 352
                            // the sixth.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 341, "NP", lddettaglio770.CodiceOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 342, "VP", lddettaglio770.ImportoOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 343, "NP", lddettaglio770.CodiceOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 344, "VP", lddettaglio770.ImportoOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 345, "NP", lddettaglio770.CodiceOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 346, "VP", lddettaglio770.ImportoOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 347, "NP", lddettaglio770.CodiceOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 348, "VP", lddettaglio770.ImportoOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 349, "NP", lddettaglio770.CodiceOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 350, "VP", lddettaglio770.ImportoOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 351, "NP", lddettaglio770.CodiceOnere6);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 352, "VP", lddettaglio770.ImportoOnere6);
                            // Fields 361 to 385 skip 363 to 366 and 368, so adding a field in that
                            // range means placing it among the existing numbers rather than
                            // appending it.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 361, "VP", lddettaglio770.ImpostaLorda);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 362, "VP", lddettaglio770.DetrazioniFamiliari);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 367, "VP", lddettaglio770.DetrazioniLavoroDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 369, "VP", lddettaglio770.DetrazioniOneri);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 370, "VP", lddettaglio770.DetrazioniCanoniLocazione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 371, "VP", lddettaglio770.CreditoPerCanoni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 372, "VP", lddettaglio770.CreditoPerCanoniNonRiconosciuto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 373, "VP", lddettaglio770.CreditoPerCanoniRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 374, "VP", lddettaglio770.TotaleDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 375, "VP", lddettaglio770.ImpostaNetta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 376, "VP", lddettaglio770.CreditoImpostaEstero);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 377, "N3", lddettaglio770.CodiceEstero);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 378, "DA", lddettaglio770.AnnoRedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 379, "VP", lddettaglio770.RedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 380, "VP", lddettaglio770.ImpostaEstero);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 381, "VP", lddettaglio770.CreditoApeUtilizzato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 382, "VP", lddettaglio770.CreditoApeRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 383, "VP", lddettaglio770.CompensoCompartoSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 384, "VP", lddettaglio770.DetrazioneCompartoSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 385, "VP", lddettaglio770.DetrazioneNoCompartoSicurezza);
                            // Two similar groups follow. 390 to 395 open with an "N1" code
                            // followed by amounts, and 397 to 400 repeat that shape for the
                            // properties named Altro. Field 396 and fields 401 and 402 are not
                            // passed.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 390, "N1", lddettaglio770.CodiceTrattamento);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 391, "VP", lddettaglio770.TrattamentoErogato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 392, "VP", lddettaglio770.TrattamentoNonErogato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 393, "VP", lddettaglio770.TrattamentoRecuperatoNoRate);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 394, "VP", lddettaglio770.TrattamentoRecuperatoRateizzato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 395, "VP", lddettaglio770.TrattamentoAPRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 397, "N1", lddettaglio770.CodiceTrattamentoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 398, "VP", lddettaglio770.TrattamentoErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 399, "VP", lddettaglio770.TrattamentoNonErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 400, "VP", lddettaglio770.TrattamentoRecuperatoNoRateAltro);
                            // Tax-code values use "CF"; the same format code appears for every
                            // property named CodiceFiscale in this DB run that passes through this
                            // branch of fields.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 403, "CF", lddettaglio770.TrattamentoCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 411, "NP", lddettaglio770.PrevidenzaComplementare);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 412, "VP", lddettaglio770.ContibutiPrevCompEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 413, "VP", lddettaglio770.ContibutiPrevCompNonEsclPunti1e2);
                            // Field 414 is skipped between 413 and 415. 415 is the only date in
                            // this group and uses "DT".
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 415, "DT", lddettaglio770.DataIscrizioneFondo);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 416, "VP", lddettaglio770.ContibutiPrevCompPrimaOccupazAnno);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 417, "VP", lddettaglio770.ContibutiPrevCompEccedenti);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 418, "VP", lddettaglio770.ContibutiPrevCompPrimaOccupazTotale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 419, "VP", lddettaglio770.Differenziale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 420, "NP", lddettaglio770.AnniResidui);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 421, "VP", lddettaglio770.PrevCompFamiliariACarico);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 422, "VP", lddettaglio770.PrevCompFamiliariACaricoDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 423, "VP", lddettaglio770.PrevCompFamiliariACaricoNonDedotti);
                            // Fields 424 to 427 are four consecutive tax codes, all passed with
                            // "CF".
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 424, "CF", lddettaglio770.CodiceFiscFamiliareACarico);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 425, "CF", lddettaglio770.PrevidenzaCompCodiceFiscale1);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 426, "CF", lddettaglio770.PrevidenzaCompCodiceFiscale2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 427, "CF", lddettaglio770.PrevidenzaCompCodiceFiscale3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 431, "VP", lddettaglio770.TotaleOneriEsclusiPunti1e2);
                            // Fields 432 to 437 follow the same code and amount pattern as 341 to
                            // 352, but with three pairs: an odd field takes the code with "NP" and
                            // the next even field takes the amount with "VP".
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 432, "NP", lddettaglio770.CodiceOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 433, "VP", lddettaglio770.ImportoOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 434, "NP", lddettaglio770.CodiceOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 435, "VP", lddettaglio770.ImportoOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 436, "NP", lddettaglio770.CodiceOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 437, "VP", lddettaglio770.ImportoOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 438, "VP", lddettaglio770.OneriDeducibiliSommeRestituite);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 439, "VP", lddettaglio770.OneriDeducibiliResiduoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 440, "VP", lddettaglio770.TotaleOneriNoEsclusiPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 441, "NP", lddettaglio770.ContributiEntiAssistenzialiDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 442, "VP", lddettaglio770.ContributiEntiAssistenzialiNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 443, "CF", lddettaglio770.CodiceFiscaleEnti);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 444, "CB", lddettaglio770.AssicurazioniSanitarie);
                            // Numbering resumes at 455 after 444, so 445 to 454 are not passed for
                            // quadro DB.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 455, "VP", lddettaglio770.ContrTrattPensFrontalieri);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 456, "VP", lddettaglio770.RedditiFrontalieriTD);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 457, "VP", lddettaglio770.CampionePensioneOrfani);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 458, "N3", lddettaglio770.GiorniMarittimi);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 459, "VP", lddettaglio770.AltriRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 461, "VP", lddettaglio770.PeriodoPensione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 462, "NP", lddettaglio770.RedditiEsentiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 463, "VP", lddettaglio770.RedditiEsenti);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 464, "NP", lddettaglio770.RedditiEsentiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 465, "VP", lddettaglio770.RedditiEsenti2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 466, "DA", lddettaglio770.AnnoBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 467, "NP", lddettaglio770.EccedenzaBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 468, "NP", lddettaglio770.RitenuteBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 469, "VP", lddettaglio770.IrpefPost2802AnnoPrec);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 470, "VP", lddettaglio770.IrpefPost2802);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 471, "VP", lddettaglio770.IrpefDaVersare);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 472, "CB", lddettaglio770.ApplicazioneMaggioreRitenuta);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 473, "AN", lddettaglio770.CasiParticolari);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 474, "VP", lddettaglio770.ErogazioneNatura);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 475, "VP", lddettaglio770.ErogazioneNaturaFigliaCarico);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 477, "VP", lddettaglio770.AltriDatiSommeRestituite);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 478, "VP", lddettaglio770.AltriDatiNASPI);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 479, "VP", lddettaglio770.TrattamentoIntegrativoSpeciale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 481, "VP", lddettaglio770.TitoloImpostaTotaleRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 482, "VP", lddettaglio770.TitoloImpostaTotaleRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 483, "VP", lddettaglio770.TitoloImpostaTotaleIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 484, "NP", lddettaglio770.TitoloImpostaCausale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 485, "VP", lddettaglio770.TitoloImpostaRedditiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 486, "AN", lddettaglio770.TitoloImpostaTitolo);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 487, "VP", lddettaglio770.TitoloImpostaRitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 488, "VP", lddettaglio770.TitoloImpostaRitenuteSospeseAltro);
                            // String identifiers "A89" and "B89" sit where the numeric sequence
                            // skips from 488 to 490. They carry the two properties named for years
                            // and months, with "NP" and "N2". The same lettered pattern recurs
                            // later with "A07", "A13" and the DF pairs.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, "A89", "NP", lddettaglio770.TitoloImpostaAnniPartecipazione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, "B89", "N2", lddettaglio770.TitoloImpostaMesiPartecipazione);
                            // Percentages are passed with "PC", and the same code is used later
                            // for the family detraction percentages and the DF rates.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 490, "PC", lddettaglio770.TitoloImpostaAliquota);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 491, "VP", lddettaglio770.TitoloImpostaAnticReintegrate);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 492, "N3", lddettaglio770.TitoloImpostaGiorni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 493, "DT", lddettaglio770.TitoloImpostaInizio);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 494, "DT", lddettaglio770.TitoloImpostaFine);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 495, "CF", lddettaglio770.TitoloImpostaCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 496, "VP", lddettaglio770.LSUQuotaEsente);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 497, "VP", lddettaglio770.LSUQuotaImponibile);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 498, "VP", lddettaglio770.LSURitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 499, "VP", lddettaglio770.LSUAddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 500, "VP", lddettaglio770.LSUIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 501, "VP", lddettaglio770.LSUAddizionaleRegionaleSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 511, "VP", lddettaglio770.TassSeparataCompensiDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 512, "VP", lddettaglio770.TassSeparataCompensiNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 513, "VP", lddettaglio770.TassSeparataRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 514, "VP", lddettaglio770.TassSeparataRitenuteSospese);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 515, "VP", lddettaglio770.TassSeparataSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 516, "VP", lddettaglio770.TassSeparataSicurezzaDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 519, "DA", lddettaglio770.TassSeparataAnnoSuccessione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 520, "VP", lddettaglio770.TassSeparataCompensiAltroDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 521, "VP", lddettaglio770.TassSeparataCompensiAltroNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 522, "VP", lddettaglio770.TassSeparataRitentuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 523, "VP", lddettaglio770.TassSeparataRitentuteAltroSospese);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 524, "VP", lddettaglio770.TassSeparataDetrazioniAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 525, "VP", lddettaglio770.TassSeparataPeriodoImpostaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 526, "VP", lddettaglio770.TassSeparataCodiceFiscaleAltro);
                            // Fields 531 to 535 are five consecutive amounts, followed by a tax
                            // code at 536 and an "N1" code at 537.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 531, "VP", lddettaglio770.RedditoCompresoPunto1);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 532, "VP", lddettaglio770.RedditoCompresoPunto2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 533, "VP", lddettaglio770.RedditoCompresoPunto3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 534, "VP", lddettaglio770.RedditoCompresoPunto4);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 535, "VP", lddettaglio770.RedditoCompresoPunto5);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 536, "CF", lddettaglio770.CodiceFiscaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 537, "N1", lddettaglio770.TipoPassaggio);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 538, "VP", lddettaglio770.RedditoConguagliato);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 539, "VP", lddettaglio770.RedditoConguagliato2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 540, "VP", lddettaglio770.RedditoConguagliato3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 541, "VP", lddettaglio770.RedditoConguagliato4);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 542, "VP", lddettaglio770.RedditoConguagliato5);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 543, "VP", lddettaglio770.RitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 544, "VP", lddettaglio770.AddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 545, "VP", lddettaglio770.AddizionaleComunaleAccontoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 546, "VP", lddettaglio770.AddizionaleComunaleSaldoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 547, "VP", lddettaglio770.RitenuteSospeseAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 548, "VP", lddettaglio770.AddizionaleRegionaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 549, "VP", lddettaglio770.AddizionaleComunaleAccontoSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 550, "VP", lddettaglio770.AddizionaleComunaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 551, "VP", lddettaglio770.RedditiEsentiCodice1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 552, "VP", lddettaglio770.RedditiEsentiAmmontare1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 553, "VP", lddettaglio770.RedditiEsentiCodice2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 554, "VP", lddettaglio770.RedditiEsentiAmmontare2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 561, "VP", lddettaglio770.LSUQuotaEsenteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 562, "VP", lddettaglio770.LSUQuotaImponibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 563, "VP", lddettaglio770.LSURitenuteIrpefAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 564, "VP", lddettaglio770.LSUAddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 565, "VP", lddettaglio770.LSUIrpefSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 566, "VP", lddettaglio770.LSUAddizionaleRegionaleSospesaAltro);
                            // Fields 571 to 582 and 591 to 602 form two parallel groups: each
                            // opens with an "N1" code followed by amounts, and the second uses the
                            // properties suffixed 2.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 571, "N1", lddettaglio770.PremiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 572, "VP", lddettaglio770.PremiAssoggettati);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 573, "VP", lddettaglio770.PremiBenefit);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 574, "VP", lddettaglio770.PremiBenefitPensioneComp);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 575, "VP", lddettaglio770.PremiBenefitAssistenzaSanitaria);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 576, "VP", lddettaglio770.ImpostaSostitutiva);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 577, "VP", lddettaglio770.ImpostaSostitutivaSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 578, "VP", lddettaglio770.PremiTassazioneOrdinaria);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 579, "VP", lddettaglio770.PremiBenefitArticolo51);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 580, "VP", lddettaglio770.PremiBenefitComma3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 581, "VP", lddettaglio770.PremiBenefitComma3FigliaCarico);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 582, "VP", lddettaglio770.PremiBenefitLaurea);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 591, "N1", lddettaglio770.PremiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 592, "VP", lddettaglio770.PremiAssoggettati2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 593, "VP", lddettaglio770.PremiBenefit2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 594, "VP", lddettaglio770.PremiBenefitPensioneComp2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 595, "VP", lddettaglio770.PremiBenefitAssistenzaSanitaria2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 596, "VP", lddettaglio770.ImpostaSostitutiva2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 597, "VP", lddettaglio770.ImpostaSostitutivaSospesa2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 598, "VP", lddettaglio770.PremiTassazioneOrdinaria2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 599, "VP", lddettaglio770.PremiBenefit2Articolo51);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 600, "VP", lddettaglio770.PremiBenefit2Comma3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 601, "VP", lddettaglio770.PremiBenefit2Comma3FigliaCarico);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 602, "VP", lddettaglio770.PremiBenefit2Laurea);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 611, "VP", lddettaglio770.DaSostitutivaAOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 612, "VP", lddettaglio770.DaOrdinariaASostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 613, "CF", lddettaglio770.PremiCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 614, "N1", lddettaglio770.PremiCodiceAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 615, "VP", lddettaglio770.PremiAssoggettatiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 616, "VP", lddettaglio770.PremiBenefitAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 617, "VP", lddettaglio770.ImpostaSostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 618, "VP", lddettaglio770.ImpostaSostitutivaSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 619, "VP", lddettaglio770.PremiTassazioneOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 620, "VP", lddettaglio770.PremiBenefitArticolo51Altro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 631, "VP", lddettaglio770.PremiBenefitFormePensAP);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 632, "VP", lddettaglio770.PremiBenefitCtrAssistAP);
                            // Fields 651 to 663 sit after a jump from 632. The last c=1 fields
                            // before the family blocks are 681 to 683.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 651, "VP", lddettaglio770.RedditoTuristico);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 652, "VP", lddettaglio770.ManceAssoggettate);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 653, "VP", lddettaglio770.ManceImpostaSostitutiva);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 654, "VP", lddettaglio770.ManceImpostaSostitutivaSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 655, "VP", lddettaglio770.ManceOrdinaria);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 656, "VP", lddettaglio770.ManceSostOrdAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 657, "VP", lddettaglio770.ManceOrdSostAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 658, "AN", lddettaglio770.ManceCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 659, "VP", lddettaglio770.RedditoTuristicoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 660, "VP", lddettaglio770.ManceAssoggettateAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 661, "VP", lddettaglio770.ManceImpostaSostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 662, "VP", lddettaglio770.ManceImpostaSostitutivaSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 663, "VP", lddettaglio770.ManceOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 681, "CF", lddettaglio770.OperazioniStraordinarieCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 682, "CB", lddettaglio770.OperazioniStraordinarieVedereIstruzioni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 683, "CB", lddettaglio770.OperazioniStraordinarieNonContinuativo);

                            //familiari a carico: coniuge
                            infofloppy("DB", azienda.CodiceFiscale, prog, 601, 1, "CB", lddettaglio770.FamiliariswConiuge);
                            // The spouse block passes 601 in place of c. The flag goes into field
                            // 1, followed by fields 4 and 5. No call here writes fields 2 or 3 of
                            // column 601.
                            infofloppy("DB", azienda.CodiceFiscale, prog, 601, 4, "CF", lddettaglio770.FamiliariConiugeCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, 601, 5, "N2", lddettaglio770.FamiliariConiugeMesiCarico);

                            //primo figlio
                            if (lddettaglio770.FamiliariswPrimoFiglio.GetValueOrDefault() || lddettaglio770.FamiliariswPrimoFiglioDisabile.GetValueOrDefault())
                            {
                                // The disabled flag decides the value whenever it is true,
                                // whatever the plain flag holds. Example: plain true and disabled
                                // false gives "F", while disabled true gives "D". When both flags
                                // are false or null, field 1 of column 602 is not passed at all.
                                var tipoPrimoFiglio = lddettaglio770.FamiliariswPrimoFiglioDisabile.GetValueOrDefault() ? "D" : "F";
                                infofloppy("DB", azienda.CodiceFiscale, prog, 602, 1, "AN", tipoPrimoFiglio);
                            }
                            // Fields 4, 5, "A07", 8 and 10 are passed whether or not field 1 was
                            // written. A child's tax code and months therefore reach infofloppy
                            // even when both flags are false or null.
                            infofloppy("DB", azienda.CodiceFiscale, prog, 602, 4, "CF", lddettaglio770.FamiliariPrimoFiglioCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, 602, 5, "N2", lddettaglio770.FamiliariPrimoFiglioMesiCarico);
                            // "A07" is a string identifier that sits between fields 5 and 8. The
                            // same identifier is used for the percentage in column 603 and in
                            // columns 604 to 609.
                            infofloppy("DB", azienda.CodiceFiscale, prog, 602, "A07", "PC", lddettaglio770.FamiliariPrimoFiglioPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, 602, 8, "CB", lddettaglio770.FamiliariPrimoFiglioPercDetraAlternativa);
                            infofloppy("DB", azienda.CodiceFiscale, prog, 602, 10, "N2", lddettaglio770.FamiliariPrimoFiglioMarzo);

                            //altri familiari
                            if (lddettaglio770.FamiliariAltroswFiglio.GetValueOrDefault() || lddettaglio770.FamiliariAltroswAltroFamiliare.GetValueOrDefault() || lddettaglio770.FamiliariAltroswDisabile.GetValueOrDefault())
                            {
                                // Precedence is D over A over F, because each later line
                                // overwrites the one before. Example: the other-relative flag and
                                // the disabled flag both true gives "D". Only the child flag true
                                // gives "F", and only the other-relative flag true gives "A".
                                var tipoAltro = "F";
                                if (lddettaglio770.FamiliariAltroswAltroFamiliare.GetValueOrDefault()) tipoAltro = "A";
                                if (lddettaglio770.FamiliariAltroswDisabile.GetValueOrDefault()) tipoAltro = "D";
                                infofloppy("DB", azienda.CodiceFiscale, prog, 603, 1, "AN", tipoAltro);
                            }
                            // As for column 602, the data fields of column 603 are passed even
                            // when no flag is set and field 1 was skipped.
                            infofloppy("DB", azienda.CodiceFiscale, prog, 603, 4, "CF", lddettaglio770.FamiliariAltroCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, 603, 5, "N2", lddettaglio770.FamiliariAltroMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, prog, 603, "A07", "PC", lddettaglio770.FamiliariAltroPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, prog, 603, 8, "CB", lddettaglio770.FamiliariAltroPercDetraAlternativa);
                            infofloppy("DB", azienda.CodiceFiscale, prog, 603, 10, "N2", lddettaglio770.FamiliariAltroMarzo);

                            // The runtime type is read once per row and reused for every
                            // reflective lookup below: family slots 4 to 9 and the month flags in
                            // quadro DC.
                            var tipoDettaglio = lddettaglio770.GetType();
                            // f runs from 4 to 9, giving columns 604 to 609. Together with the
                            // spouse at 601, the first child at 602 and the unsuffixed block at
                            // 603, this covers every column from 601 to 609.
                            for (int f = 4; f < 10; f++)
                            {
                                // The type must expose each property name with suffixes 4 to 9.
                                // Otherwise GetProperty returns null and the GetValue call throws.
                                // The "as bool?" conversion yields null when the value is null or
                                // of another type, so a missing value reads as false.
                                if ((tipoDettaglio.GetProperty("FamiliariAltroswFiglio" + f).GetValue(lddettaglio770, null) as bool?).GetValueOrDefault()
                                    || (tipoDettaglio.GetProperty("FamiliariAltroswAltroFamiliare" + f).GetValue(lddettaglio770, null) as bool?).GetValueOrDefault()
                                    || (tipoDettaglio.GetProperty("FamiliariAltroswDisabile" + f).GetValue(lddettaglio770, null) as bool?).GetValueOrDefault())
                                {
                                    // Same precedence as column 603: "F", then "A" if the
                                    // other-relative flag is true, then "D" if the disabled flag
                                    // is true. Example: with f = 5 and only
                                    // FamiliariAltroswDisabile5 true, column 605 field 1 receives
                                    // "D".
                                    var tipoFamiliare = "F";
                                    if ((tipoDettaglio.GetProperty("FamiliariAltroswAltroFamiliare" + f).GetValue(lddettaglio770, null) as bool?).GetValueOrDefault()) tipoFamiliare = "A";
                                    if ((tipoDettaglio.GetProperty("FamiliariAltroswDisabile" + f).GetValue(lddettaglio770, null) as bool?).GetValueOrDefault()) tipoFamiliare = "D";
                                    infofloppy("DB", azienda.CodiceFiscale, prog, 600 + f, 1, "AN", tipoFamiliare);
                                }
                                // Each value is converted with "as". A property whose boxed type
                                // differs from the target, such as a short read as int?, becomes
                                // null instead of throwing, and is then passed on as null.
                                infofloppy("DB", azienda.CodiceFiscale, prog, 600 + f, 4, "CF", tipoDettaglio.GetProperty("FamiliariAltroCodiceFiscale" + f).GetValue(lddettaglio770, null) as string);
                                infofloppy("DB", azienda.CodiceFiscale, prog, 600 + f, 5, "N2", tipoDettaglio.GetProperty("FamiliariAltroMesiCarico" + f).GetValue(lddettaglio770, null) as int?);
                                infofloppy("DB", azienda.CodiceFiscale, prog, 600 + f, "A07", "PC", tipoDettaglio.GetProperty("FamiliariAltroPercDetrazione" + f).GetValue(lddettaglio770, null) as decimal?);
                                infofloppy("DB", azienda.CodiceFiscale, prog, 600 + f, 8, "CB", tipoDettaglio.GetProperty("FamiliariAltroPercDetraAlternativa" + f).GetValue(lddettaglio770, null) as bool?);
                                infofloppy("DB", azienda.CodiceFiscale, prog, 600 + f, 10, "N2", tipoDettaglio.GetProperty("FamiliariAltroMarzo" + f).GetValue(lddettaglio770, null) as int?);
                            }

                            // Back to c = 1 for fields 701 onward. In the record these follow the
                            // family columns in call order, even though their numbers follow on
                            // from the DB fields before the family blocks.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 701, "NP", lddettaglio770.RimborsiBeniAnno);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 702, "NP", lddettaglio770.RimborsiBeniCodiceDetraibile);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 703, "NP", lddettaglio770.RimborsiBeniCodiceDeducibile);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 704, "VP", lddettaglio770.RimborsiBeniImporto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 705, "CF", lddettaglio770.RimborsiBeniCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 706, "CB", lddettaglio770.RimborsiBeniswDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 707, "CF", lddettaglio770.RimborsiBeniCodiceFiscaleAltro);
                            // Fields 707 to 713 repeat the shape of 701 to 706 for the properties
                            // named Altro, with the tax code moved to the front at 707.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 708, "NP", lddettaglio770.RimborsiBeniAnnoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 709, "NP", lddettaglio770.RimborsiBeniCodiceDetraibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 710, "NP", lddettaglio770.RimborsiBeniCodiceDeducibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 711, "VP", lddettaglio770.RimborsiBeniImportoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 712, "CF", lddettaglio770.RimborsiBeniCodiceFiscaleSpesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 713, "CB", lddettaglio770.RimborsiBeniswDipendenteAltro);
                            // Field 722 is skipped between 721 and 723.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 721, "VP", lddettaglio770.IndTredicesimaReddito);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 723, "VP", lddettaglio770.IndTredicesimaErogata);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 724, "VP", lddettaglio770.IndTredicesimaNonErogata);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 725, "VP", lddettaglio770.IndTredicesimaRecuperata);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 726, "VP", lddettaglio770.IndTredicesimaGiorni);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 727, "VP", lddettaglio770.IndTredicesimaRedditoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 728, "VP", lddettaglio770.IndTredicesimaErogataAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 729, "VP", lddettaglio770.IndTredicesimaNonErogataAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 730, "VP", lddettaglio770.IndTredicesimaRecuperataAltro);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 731, "VP", lddettaglio770.IndTredicesimaCodiceFiscaleAltro);
                            // Fields 741 to 746 are three code and amount pairs, odd fields with
                            // "NP" and even fields with "VP".
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 741, "NP", lddettaglio770.ParticolariTipologieCodice);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 742, "VP", lddettaglio770.ParticolariTipologieImporto);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 743, "NP", lddettaglio770.ParticolariTipologieCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 744, "VP", lddettaglio770.ParticolariTipologieImporto2);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 745, "NP", lddettaglio770.ParticolariTipologieCodice3);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 746, "VP", lddettaglio770.ParticolariTipologieImporto3);
                            // Fields 781 to 786 are the last DB fields of the row. Quadro DC
                            // follows under its own quadro code.
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 781, "VP", lddettaglio770.LavSportRedditoTI);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 782, "VP", lddettaglio770.LavSportRedditoTIU23);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 783, "VP", lddettaglio770.LavSportRedditoTIPunto1);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 784, "VP", lddettaglio770.LavSportRedditoTD);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 785, "VP", lddettaglio770.LavSportRedditoTDU23);
                            infofloppy("DB", azienda.CodiceFiscale, prog, c, 786, "VP", lddettaglio770.LavSportRedditoTDPunto2);

                            //QUADRO DC
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 1, "N10", lddettaglio770.DatiPrevidenzialiMatricolaAzienda);
                            // Quadro DC restarts its field numbering at 1, so the same number
                            // appears in both DB and DC. The two are told apart only by the first
                            // argument of the call.
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 2, "CB", lddettaglio770.DatiPrevidenzialiswINPS);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 3, "CB", lddettaglio770.DatiPrevidenzialiswAltroEnte);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 4, "VP", lddettaglio770.DatiPrevidenzialiImponibilePrevidenziale);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 5, "VP", lddettaglio770.DatiPrevidenzialiImponibileIVS);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 6, "VP", lddettaglio770.DatiPrevidenzialiContributiTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 7, "CB", lddettaglio770.DatiPrevidenzialiswTuttiMesiEMENS);

                            // Each month block builds a 12-character string of '1' and '0' for
                            // months 01 to 12. The string is passed only if at least one month
                            // property has a value. Example: only month 03 true and the rest null
                            // gives "001000000000". All months null passes nothing, while all
                            // months false passes "000000000000".
                            var mesiValorizzati = false;
                            var mesi = new StringBuilder();
                            // mese.ToString("00") pads the month to two digits, so the names
                            // looked up run from DatiPrevidenzialiswUniemens01 to
                            // DatiPrevidenzialiswUniemens12. The months are appended in that
                            // order, January first.
                            for (int mese = 1; mese < 13; mese++)
                            {
                                var valore = tipoDettaglio.GetProperty("DatiPrevidenzialiswUniemens" + mese.ToString("00")).GetValue(lddettaglio770, null) as bool?;
                                // HasValue is checked rather than the value itself, so an explicit
                                // false also marks the months as given. Only a fully null set of
                                // months suppresses the field.
                                if (valore.HasValue) mesiValorizzati = true;
                                mesi.Append(valore.GetValueOrDefault() ? "1" : "0");
                            }
                            // "CB12" is used only with these 12-character month strings in this
                            // method.
                            if (mesiValorizzati) infofloppy("DC", azienda.CodiceFiscale, prog, c, 8, "CB12", mesi.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 9, "CF", lddettaglio770.INPDAPCodiceFiscaleAmministrazione);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 10, "AN", lddettaglio770.INPDAPCodiceIdentificativo);
                            // Field 11 receives the literal "X" only when NoiPaDichiarante is
                            // true. When it is false or null, field 11 is not passed.
                            if (lddettaglio770.NoiPaDichiarante.GetValueOrDefault()) infofloppy("DC", azienda.CodiceFiscale, prog, c, 11, "AN", "X");
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 12, "NP", lddettaglio770.INPDAPCassaPensionistica);
                            // "A13" is a string identifier that sits between fields 12 and 14,
                            // like the lettered identifiers in DB and DF.
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, "A13", "NP", lddettaglio770.INPDAPCassaPrevidenziale);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 14, "NP", lddettaglio770.INPDAPCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 15, "NP", lddettaglio770.INPDAPCassaENPDEP);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 16, "NP", lddettaglio770.INPDAPCassaENAM);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 17, "DA", lddettaglio770.INPDAPAnnoRiferimento);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 18, "VP", lddettaglio770.INPDAPImponibilePensionistico);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 19, "VP", lddettaglio770.INPDAPContributiPensionistici);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 20, "VP", lddettaglio770.INPDAPContributiPensionisticiTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 21, "VP", lddettaglio770.INPDAPImponibiliiTFS);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 22, "VP", lddettaglio770.INPDAPContributiTFS);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 23, "VP", lddettaglio770.INPDAPContributiTFSTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 24, "VP", lddettaglio770.INPDAPImponibileTFR);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 25, "VP", lddettaglio770.INPDAPContributiTFR);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 26, "VP", lddettaglio770.INPDAPImponibileTFRUltElem);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 27, "VP", lddettaglio770.INPDAPContributiTFRUltElem);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 28, "VP", lddettaglio770.INPDAPImponibileCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 29, "VP", lddettaglio770.INPDAPContributiCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 30, "VP", lddettaglio770.INPDAPContributiCassaCreditoTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 31, "VP", lddettaglio770.INPDAPImponibileENPDEP);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 32, "VP", lddettaglio770.INPDAPContributiENPDEP);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 33, "VP", lddettaglio770.INPDAPContributiENPDEPTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 34, "VP", lddettaglio770.INPDAPImponibileENAM);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 35, "VP", lddettaglio770.INPDAPContributiENAM);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 36, "VP", lddettaglio770.INPDAPContributiENAMTrattenuti);

                            // The builder and the flag must be reset before each block. Otherwise
                            // the next string would grow to 24 characters and a value found in the
                            // earlier months would wrongly enable this block.
                            mesi = new StringBuilder();
                            mesiValorizzati = false;
                            for (int mese = 1; mese < 13; mese++)
                            {
                                var valore = tipoDettaglio.GetProperty("INPDAPUniemens" + mese.ToString("00")).GetValue(lddettaglio770, null) as bool?;
                                if (valore.HasValue) mesiValorizzati = true;
                                mesi.Append(valore.GetValueOrDefault() ? "1" : "0");
                            }
                            // In this block the flag controls field 37, while the month string for
                            // field 38 on the next line is passed in every case. All-null months
                            // therefore still pass "000000000000" for field 38.
                            if (mesiValorizzati) infofloppy("DC", azienda.CodiceFiscale, prog, c, 37, "CB", lddettaglio770.INPDAPUniemensTutti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 38, "CB12", mesi.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 39, "CF", lddettaglio770.INPDAPCodiceFiscaleSoggetto);

                            // Third month block, reading INPDAPPeriodoDenuncia01 to
                            // INPDAPPeriodoDenuncia12. It follows the same reset-and-build steps
                            // as above.
                            mesi = new StringBuilder();
                            mesiValorizzati = false;
                            for (int mese = 1; mese < 13; mese++)
                            {
                                var valore = tipoDettaglio.GetProperty("INPDAPPeriodoDenuncia" + mese.ToString("00")).GetValue(lddettaglio770, null) as bool?;
                                if (valore.HasValue) mesiValorizzati = true;
                                mesi.Append(valore.GetValueOrDefault() ? "1" : "0");
                            }
                            // Passed only when at least one of the twelve INPDAPPeriodoDenuncia
                            // properties is not null.
                            if (mesiValorizzati) infofloppy("DC", azienda.CodiceFiscale, prog, c, 40, "CB12", mesi.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 41, "CF", lddettaglio770.INPDAPCodiceFiscaleConguaglio);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 42, "VP", lddettaglio770.INPDAPImponibileConguaglio);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 43, "CF", lddettaglio770.CodiceFiscalePerDenuncia);

                            // Fourth month block, reading PeriodiRetributiviDenuncia01 to
                            // PeriodiRetributiviDenuncia12, with the builder and flag reset first.
                            mesi = new StringBuilder();
                            mesiValorizzati = false;
                            for (int mese = 1; mese < 13; mese++)
                            {
                                var valore = tipoDettaglio.GetProperty("PeriodiRetributiviDenuncia" + mese.ToString("00")).GetValue(lddettaglio770, null) as bool?;
                                if (valore.HasValue) mesiValorizzati = true;
                                mesi.Append(valore.GetValueOrDefault() ? "1" : "0");
                            }
                            // Field 44 is gated the same way as field 40: all-null months leave it
                            // out.
                            if (mesiValorizzati) infofloppy("DC", azienda.CodiceFiscale, prog, c, 44, "CB12", mesi.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 45, "VP", lddettaglio770.DatiPrevidCollaboratoriCompensi);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 46, "VP", lddettaglio770.DatiPrevidCollaboratoriContributiDovuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 47, "VP", lddettaglio770.DatiPrevidCollaboratoriContributiTratten);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 48, "VP", lddettaglio770.DatiPrevidCollaboratoriContributiVersati);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 49, "CB", lddettaglio770.DatiPrevidCollaboratoriswMesiTuttiEmens);

                            // Fifth month block, reading DatiPrevidenzialiswMesiCollab01 to
                            // DatiPrevidenzialiswMesiCollab12. It feeds field 50 after the flag at
                            // 49.
                            mesi = new StringBuilder();
                            mesiValorizzati = false;
                            for (int mese = 1; mese < 13; mese++)
                            {
                                var valore = tipoDettaglio.GetProperty("DatiPrevidenzialiswMesiCollab" + mese.ToString("00")).GetValue(lddettaglio770, null) as bool?;
                                if (valore.HasValue) mesiValorizzati = true;
                                mesi.Append(valore.GetValueOrDefault() ? "1" : "0");
                            }
                            // Field 50 is gated on at least one non-null month.
                            if (mesiValorizzati) infofloppy("DC", azienda.CodiceFiscale, prog, c, 50, "CB12", mesi.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 51, "AN", lddettaglio770.DatiPrevidenzialiTipoParasubordinato);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 52, "CF", lddettaglio770.DatiPrevidenzialiCodiceFiscalePPAA);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 53, "VP", lddettaglio770.DatiPrevidSportiviCompensi);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 54, "VP", lddettaglio770.DatiPrevidSportiviImponContr);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 55, "VP", lddettaglio770.DatiPrevidSportiviImponIVS);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 56, "VP", lddettaglio770.DatiPrevidSportiviContributiDovuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 57, "VP", lddettaglio770.DatiPrevidSportiviContributiTratten);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 58, "VP", lddettaglio770.DatiPrevidSportiviContributiVersati);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 59, "CB", lddettaglio770.DatiPrevidSportiviswMesiTuttiEmens);

                            // Sixth and last month block, reading DatiPrevidenzialiswMesiSport01
                            // to DatiPrevidenzialiswMesiSport12. It feeds field 60 after the flag
                            // at 59.
                            mesi = new StringBuilder();
                            mesiValorizzati = false;
                            for (int mese = 1; mese < 13; mese++)
                            {
                                var valore = tipoDettaglio.GetProperty("DatiPrevidenzialiswMesiSport" + mese.ToString("00")).GetValue(lddettaglio770, null) as bool?;
                                if (valore.HasValue) mesiValorizzati = true;
                                mesi.Append(valore.GetValueOrDefault() ? "1" : "0");
                            }
                            // Field 60 is gated on at least one non-null month.
                            if (mesiValorizzati) infofloppy("DC", azienda.CodiceFiscale, prog, c, 60, "CB12", mesi.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 61, "AN", lddettaglio770.DatiPrevidenzialiTipoSportivi);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 62, "AN", lddettaglio770.DatiPrevidenzialiAltroTipoSportivi);
                            // The numbering jumps from 62 to 74. The two dates here use "D6",
                            // while the INAIL dates at 93 and 94 use "D4" and the DB and DF dates
                            // use "DT".
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 74, "D6", lddettaglio770.SociArtigianiInizio);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 75, "D6", lddettaglio770.SociArtigianiFine);
                            // The SociArtigiani and AltriEnti amounts use "VN", whereas the other
                            // DC amounts use "VP".
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 76, "VN", lddettaglio770.SociArtigianiReddito);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 77, "CN", lddettaglio770.AltriEntiCodiceFiscale);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 78, "AN", lddettaglio770.AltriEntiDenominazione);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 79, "AN", lddettaglio770.AltriEntiCodiceAzienda);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 80, "AN", lddettaglio770.AltriEntiCategoria);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 81, "VN", lddettaglio770.AltriEntiImponibile);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 82, "VN", lddettaglio770.AltriEntiContributiDovuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 83, "VN", lddettaglio770.AltriEntiContributiTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 84, "VN", lddettaglio770.AltriEntiContributiVersati);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 85, "CB", lddettaglio770.AltriEntiswAltriContributi);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 86, "VN", lddettaglio770.AltriEntiImportoAltriContributi);
                            // Fields 91 to 96 close quadro DC. Fields 87 to 90 are not passed.
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 91, "AN", lddettaglio770.INAILQualifica);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 92, "N11", lddettaglio770.INAILPAT);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 93, "D4", lddettaglio770.INAILDataInizio);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 94, "D4", lddettaglio770.INAILDataIFine);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 95, "AN", lddettaglio770.INAILCodiceComune);
                            infofloppy("DC", azienda.CodiceFiscale, prog, c, 96, "CB", lddettaglio770.INAILPersonaleViaggiante);

                            //QUADRO DF
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 801, "VP", lddettaglio770.TFRSommeAnno);
                            // Quadro DF uses fields 801 to 920 with the same c. Several positions
                            // hold lettered pairs instead of numbers, each pair carrying years and
                            // months or a rate and a clause.
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 802, "VP", lddettaglio770.TFRAccontiAnno);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 803, "VP", lddettaglio770.TFRDetrazioniAnno);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 804, "VP", lddettaglio770.TFRRitenuteAnno);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 805, "VP", lddettaglio770.TFRRitenuteSospeseAnno);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 806, "VP", lddettaglio770.TFRRitenuteAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 807, "VP", lddettaglio770.TFRRitenuteAnniPrecedentiSospese);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 808, "PC", lddettaglio770.TFRQuoteSpettanti2122);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 809, "VP", lddettaglio770.TFRAccantonamentoAl2000);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 810, "VP", lddettaglio770.TFRAccantonamentoDal2001);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 811, "VP", lddettaglio770.TFRVersatoAlFondoAl2000);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 812, "VP", lddettaglio770.TFRVersatoAlFondoDal2001);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 813, "VP", lddettaglio770.TFRVersatoAlFondoDal2007);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 814, "DT", lddettaglio770.TFRDataInizioRapportoLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 815, "DT", lddettaglio770.TFRDataCessazioneRapportoLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 816, "VP", lddettaglio770.TFRQuotaEccedente);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 817, "NP", lddettaglio770.TFRGiorniSospensione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 818, "CB", lddettaglio770.TFRswTempoDeterminato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 819, "CF", lddettaglio770.TFRCodiceFiscaleOperazioniStraordinarie);
                            // The pairs "A20"/"B20", "A21"/"B21" and "A22"/"B22" sit where the
                            // numbering skips from 819 to 823.
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A20", "NP", lddettaglio770.TFRAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B20", "N2", lddettaglio770.TFRMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A21", "NP", lddettaglio770.TFRAnnoConvenzionale);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B21", "N2", lddettaglio770.TFRMesiConvenzionale);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A22", "NP", lddettaglio770.TFRAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B22", "N2", lddettaglio770.TFRMesiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 823, "PC", lddettaglio770.TFRPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 824, "VP", lddettaglio770.TFRIndennitaEquipollenteErogata);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 825, "AN", lddettaglio770.TFRTitoloIndennitaEquipollenteErogata);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 826, "NP", lddettaglio770.TFRIndennitaEquipollenteRata);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 827, "NP", lddettaglio770.TFRIndennitaEquipollenteTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 828, "VP", lddettaglio770.TFRIndennitaEquipollenteAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 829, "DA", lddettaglio770.TFRIndennitaEquipollAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 830, "VP", lddettaglio770.TFRAltreIndennitaErogate);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 831, "AN", lddettaglio770.TFRAltreIndennitaErogateTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 832, "VP", lddettaglio770.TFRAltreIndennitaErogateAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 833, "DA", lddettaglio770.TFRAltreIndennitaAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 834, "CF", lddettaglio770.TFRAltreIndennitaCodFiscaleSostituto);
                            // The pairs "A35"/"B35", "A36"/"B36" and "A37"/"B37" sit where the
                            // numbering skips from 834 to 838.
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A35", "NP", lddettaglio770.TFR2000IndEquipAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B35", "N2", lddettaglio770.TFR2000IndEquipMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A36", "NP", lddettaglio770.TFR2000IndEquipAnniConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B36", "N2", lddettaglio770.TFR2000IndEquipMesiConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A37", "NP", lddettaglio770.TFR2000IndEquipAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B37", "N2", lddettaglio770.TFR2000IndEquipMesiiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 838, "PC", lddettaglio770.TFR2000IndEquipPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 839, "VP", lddettaglio770.TFR2000IndEquipAmmontareMaturato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 840, "VP", lddettaglio770.TFR2000IndEquipAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 841, "AN", lddettaglio770.TFR2000IndEquipAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 842, "NP", lddettaglio770.TFR2000IndEquipRata);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 843, "NP", lddettaglio770.TFR2000IndEquipTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 844, "VP", lddettaglio770.TFR2000IndEquipAmmontareErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 845, "DA", lddettaglio770.TFR2000IndEquipAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 846, "VP", lddettaglio770.TFR2000IndEquipAmmontareDestinatoAFondo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 847, "PC", lddettaglio770.TFR2000IndEquiPercentualeDestinatoAFondo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 848, "VP", lddettaglio770.TFR2000IndEquipRiduzioniFondo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 849, "VP", lddettaglio770.TFR2000AltreIndenAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 850, "AN", lddettaglio770.TFR2000AltreIndenAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 851, "VP", lddettaglio770.TFR2000AltreIndenAmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 852, "DA", lddettaglio770.TFR2000AltreIndenAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 853, "CF", lddettaglio770.TFR2000AltreIndenCodFiscSostituto);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 854, "CB", lddettaglio770.TFR2001DatoreLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 855, "CB", lddettaglio770.TFR2001FondoTesoreria);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 856, "CF", lddettaglio770.TFR2001CFDatoreLavoro);
                            // The pairs "A57"/"B57", "A58"/"B58" and "A59"/"B59" sit where the
                            // numbering skips from 856 to 860.
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A57", "NP", lddettaglio770.TFR2001IndEquipAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B57", "N2", lddettaglio770.TFR2001IndEquipMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A58", "NP", lddettaglio770.TFR2001IndEquipAnniConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B58", "N2", lddettaglio770.TFR2001IndEquipMesiiConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A59", "NP", lddettaglio770.TFR2001IndEquipAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B59", "N2", lddettaglio770.TFR2001IndEquipMesiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 860, "PC", lddettaglio770.TFR2001IndEquipPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 861, "VP", lddettaglio770.TFR2001IndEquipImportoMaturato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 862, "VP", lddettaglio770.TFR2001IndEquipAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 863, "AN", lddettaglio770.TFR2001IndEquipAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 864, "NP", lddettaglio770.TFR2001IndEquipAmmontareErogRata);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 865, "NP", lddettaglio770.TFR2001IndEquipAmmontareErogTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 866, "VP", lddettaglio770.TFR2001IndEquipAmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 867, "DA", lddettaglio770.TFR2001IndEquipAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 868, "VP", lddettaglio770.TFR2001IndEquipAmmontareDestinatoFondo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 869, "VP", lddettaglio770.TFR2001AltreIndenAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 870, "AN", lddettaglio770.TFR2001AltreIndenAmmontareErogatoTitoli);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 871, "VP", lddettaglio770.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 872, "DA", lddettaglio770.TFR2001AltreIndenAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 873, "CF", lddettaglio770.TFR2001IncentivoEsodoCodFiscSostituto);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 874, "N1", lddettaglio770.FormaCapitaleNaturaIscritto);
                            // The pair "A75"/"B75" takes the place of 875, between 874 and 876.
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A75", "NP", lddettaglio770.FormaCapitaleAnniContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B75", "N2", lddettaglio770.FormaCapitaleMesiContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 876, "VP", lddettaglio770.FormaCapitaleAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 877, "AN", lddettaglio770.FormaCapitaleAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 878, "VP", lddettaglio770.FormaCapitaleAmmontareErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 879, "DA", lddettaglio770.FormaCapitaleAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 880, "CF", lddettaglio770.FormaCapitaleCodiceFiscaleSostituto);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 881, "NP", lddettaglio770.FormaCapitaleCasella478);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 882, "NP", lddettaglio770.FormaCapitaleTFRDestinatoFondo);
                            // The pair "A83"/"B83" takes the place of 883, between 882 and 884.
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A83", "NP", lddettaglio770.FormaCapitale2001AnniContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B83", "N2", lddettaglio770.FormaCapitale2001MesiContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 884, "VP", lddettaglio770.FormaCapitale2001AmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 885, "AN", lddettaglio770.FormaCapitale2001AmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 886, "VP", lddettaglio770.FormaCapitale2001AmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 887, "DA", lddettaglio770.FormaCapitale2001AnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 888, "VP", lddettaglio770.FormaCapitale2001RedditiGiaAssoggettati);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 889, "CB", lddettaglio770.FormaCapitale2001VecchiIscritti);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 890, "VP", lddettaglio770.FormaCapitaleRetribuzioneBiennio);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 891, "PC", lddettaglio770.FormaCapitaleAliquota);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 892, "VP", lddettaglio770.TFRRapportiCessatiErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 893, "VP", lddettaglio770.TFRRapportiCessatiTotaleImponibile);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 894, "VP", lddettaglio770.TFRDatiRiepilogativiRedditoRiferimento);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 895, "CB", lddettaglio770.TFRDatiRiepilogativiVedereIstruzioni);
                            // Two rate and clause pairs: "A96" and "A97" take percentages with
                            // "PC", while "B96" and "B97" take text with "AN". They sit between
                            // 895 and 898.
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A96", "PC", lddettaglio770.TFRDatiRiepilogativiAliquota1);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B96", "AN", lddettaglio770.TFRDatiRiepilogativiClausola1);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "A97", "PC", lddettaglio770.TFRDatiRiepilogativiAliquota2);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, "B97", "AN", lddettaglio770.TFRDatiRiepilogativiClausola2);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 898, "VP", lddettaglio770.TFRDatiRiepilogativiRiduzioni);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 899, "VP", lddettaglio770.TFRDatiRiepilogativiTotaleImponibile);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 900, "VP", lddettaglio770.TFRDatiRiepilogativiImpostaComplessiva);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 901, "VP", lddettaglio770.TFRDatiRiepilogativiDetrazioniImposta);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 902, "VP", lddettaglio770.TFRDatiRiepilogativiDetrazioni200308);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 903, "VP", lddettaglio770.TFRDatiRiepilogativiRitenuteAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 904, "VP", lddettaglio770.TFRDatiRiepilogativiRitenAnniPrecSospese);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 905, "VP", lddettaglio770.TFRDatiRiepilogativiRitenute);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 906, "VP", lddettaglio770.TFRDatiRiepilogativiRitenuteSospese);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 907, "VP", lddettaglio770.TFRDatiRiepilogativiImportoTassOrdinaria);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 908, "VP", lddettaglio770.TFRDatiRiepilogativiTassOrdAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 909, "VP", lddettaglio770.TFRDatiRiepilogativiCompensaz332003);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 910, "VP", lddettaglio770.TFRDatiRiepilogativiCompensazPost2007);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 911, "VP", lddettaglio770.TFRDatiRiepilogativiRivalAssoggettate);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 912, "AN", lddettaglio770.DetassazioneTFSCodDetr);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 913, "VP", lddettaglio770.DetassazioneTFSAnno);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 914, "VP", lddettaglio770.DetassazioneTFSTotale);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 915, "CF", lddettaglio770.CodiceFiscaleDipendenteDeceduto);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 916, "CF", lddettaglio770.CodiceFiscaleAventeDiritto);
                            // Fields 917 and 920 are the last DF fields. 918 and 919 are not
                            // passed.
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 917, "PC", lddettaglio770.QuotaSpettanteIndennitaErogate);
                            infofloppy("DF", azienda.CodiceFiscale, prog, c, 920, "PC", lddettaglio770.ImpostaSostitutivaSaldo);

                            //QUADRO DN annotazioni, solo sul primo rigo
                            if (lddettaglio770.Rigo == 1)
                            {
                                // n serves both as the running count and as the DN field number,
                                // so the first annotation becomes field 1, the second field 2, and
                                // so on.
                                var n = 1;
                                // Annotations are taken in the order annotazioni770Source holds
                                // them for this header, without sorting. Only the row with Rigo 1
                                // carries them, so a header with no row numbered 1 gets no DN
                                // fields at all.
                                foreach (var annotazione in annotazioni770Source.Where(x => x.IdTestata == ldtestata770.Id))
                                {
                                    // At most 43 annotations are written, as fields 1 to 43. The
                                    // loop keeps iterating but ignores the rest. Example: 50
                                    // annotations give fields 1 to 43 and drop the last 7.
                                    if (n < 44)
                                    {
                                        // Only the annotation's Codice is passed, as text with
                                        // "AN".
                                        infofloppy("DN", azienda.CodiceFiscale, prog, c, n, "AN", annotazione.Codice);
                                        n++;
                                    }
                                }
                            }

                            // Called once per detail row, after every infofloppy call for the row
                            // and with the shared recorddati. This is the only place in the method
                            // where a G record reaches file770.
                            scrivirecord(file770, recorddati);
                            // Cleared right after the write, so the next row, or any later code,
                            // does not see this row's Rigo and Progressivo.
                            rigoattuale = null;
                            progressivoattuale = null;
                        }
                    }
                }
                
            }
        }
        #endregion

    }
}
