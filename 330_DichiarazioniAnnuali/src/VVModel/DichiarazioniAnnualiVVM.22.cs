/*
 * Builds the per-recipient part of a telematic CU file for one company, inside the annual
 * declarations view-model. Header rows, detail rows and notes for the tax year come from the
 * provider in a single call. For each header a D record is written, followed by its detail rows.
 * Each row is sent field by field to infofloppy, tagged with a section code ("DB", "DC", "DF",
 * "DN"), the company tax code, the header progressive, a record number and a field identifier, and
 * is then handed to scrivirecord. The members rigoattuale and progressivoattuale identify the row
 * in progress between those calls. An optional InfoCud list narrows the headers written, and
 * TipoRettificaCU.Codice decides whether the D record receives an Entratel progressive and whether
 * rows are written at all.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using System.IO;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Metodo che scrive le dichiarazioni annuali dei redditi CU
        /// </summary>
        /// <param name="azienda">Azienda per la quale si creano i modelli CU</param>
        /// <param name="file770">File sul quale scrivere</param>
        /// <param name="datafirmasostituto">Questo valore può essere impostato per usarlo al posto della data di oggi</param>
        private void FileTelematicoCULD2018(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idld)
        {            
            // Writes, for one company, a D record for each selected header, followed by bridator detail
            // records. The detail records are written unless a selection is given with correction
            // code "A". Output goes through the shared record buffer, which is flushed to file770
            // once per detail row.
            ObservableCollection<Ldtestata770> lstAnome770 = new ObservableCollection<Ldtestata770>();
            // The detail and annotation lists start empty, but GetDatiStampa receives them as out
            // arguments. Whatever the provider assigns replaces these instances before anything is
            // read from them.
            ObservableCollection<Lddettaglio770> lstDett770 = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> lstAnnotazioni770 = new ObservableCollection<Annotazioni770>();
            // Headers, detail rows and notes are fetched together, with two null filters and
            // AnnoRedditi. Rows and notes are later tied to a header only by having their
            // IdTestata equal to the header's Id, so that key is the only link between the three
            // lists.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out lstAnome770, out lstDett770, out lstAnnotazioni770);
            // Declared outside the loop and reassigned for every header that passes the selection
            // filter. Each use below follows a fresh lookup for the current header.
            PercipienteStampa percipiente = null;
            // Company master data are read once per call, using the company Id and annoredditi.
            // The same object is passed unchanged to every D record written below.
            AziendaStampa sintesiazienda = provider.GetDatiAnagraficiAzienda(azienda.Id, annoredditi);
            ObservableCollection<int?> ListIdeEstinti = new ObservableCollection<int?>(lstAnome770.Select(x => x.IdEstinto).Distinct());
            // Headers are walked in ascending Progressivo whatever order the provider returns, so
            // D records and their rows reach the file sorted by progressive. OrderBy is stable, so
            // headers sharing a progressive keep the provider's order.
            foreach (Ldtestata770 progressivo in lstAnome770.OrderBy(x => x.Progressivo))
            {                
                // With a selection list, a header is written only if some InfoCud entry has
                // IdTestata equal to its Id. When idld is null every header is written. A non-null
                // but empty list makes FirstOrDefault return null each time, so every header is
                // skipped and nothing is written.
                if (idld != null && idld.FirstOrDefault(x => x.IdTestata == progressivo.Id) == null)
                {                    
                    continue;
                }
                // progr copies the header progressive and is the third argument of every field
                // call for this header's rows. The D record and intestarigocu read
                // progressivo.Progressivo directly, which holds the same value.
                int progr = progressivo.Progressivo;
                // The recipient's personal data are looked up per header through IdAnagrafica and
                // AnnoRedditi. The result feeds both the progress text and the D record writer.
                percipiente = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);
                // StringaStampa is overwritten once per header with the company and recipient
                // names, so it shows the header currently being written. The recipient object is
                // dereferenced here, so a null lookup result stops the run at this line with a
                // NullReferenceException.
                StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;                
                //2021
                if (idld != null && TipoRettificaCU.Codice != "R")
                {
                    // riga cannot be null here: when idld is not null, the filter above has
                    // already skipped every header without a matching entry. For example, a header
                    // with Id 7 reaches this line only if idld holds an entry with IdTestata 7,
                    // and that entry's ProgressivoEntratel goes into the D record.
                    var riga = idld.FirstOrDefault(x => x.IdTestata == progressivo.Id);
                    // This branch runs when a selection exists and the correction code is anything
                    // but "R", including "A". In both branches the fourth argument of
                    // FileTelematicoCURigoD2018 is null.
                    FileTelematicoCURigoD2018(azienda, percipiente, progressivo, null, sintesiazienda, progressivo.Progressivo, datafirmasostituto, riga.ProgressivoEntratel);
                }
                else
                {
                    // Reached when there is no selection, or when the correction code is "R". The
                    // D record then receives null in place of the Entratel progressive.
                    FileTelematicoCURigoD2018(azienda, percipiente, progressivo, null, sintesiazienda, progressivo.Progressivo, datafirmasostituto, null);
                }
                //Ciclo sui sostituiti
                if (idld == null || TipoRettificaCU.Codice != "A")
                {
                    // The loop is skipped only when a selection is given and the code is "A". With
                    // no selection, or with code "R" or any other code, it runs. Rows belong to
                    // this header when their IdTestata equals its Id and are taken in ascending
                    // Rigo. A header without rows still gets its D record.
                    foreach (var dett in lstDett770.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
                    {
                        // intestarigocu is called once per row, before any field call for that
                        // row, with "G", the company tax code, the row's Rigo and the header
                        // progressive. Its two trailing arguments are null.
                        intestarigocu("G", azienda.CodiceFiscale, dett.Rigo, progressivo.Progressivo, null, null);
                        // rigoattuale and progressivoattuale are set before the first field call
                        // and cleared right after the record is written. They are therefore
                        // non-null only while a row is being built.
                        rigoattuale = dett.Rigo;
                        progressivoattuale = progressivo.Progressivo;
                        // recordequals1 is the constant 1 and serves as the record number for
                        // almost every field call. Only the dependant block further down passes
                        // 601 to 610 in its place.
                        int recordequals1 = 1;
                        // Each call passes the section code, the company tax code, the header
                        // progressive, the record number, a field identifier and a format code,
                        // followed by the row value. No conversion happens in this method, so each
                        // value reaches infofloppy exactly as the row property holds it.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 1, "VP", dett.RedditiDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 2, "VP", dett.RedditiDetrazioniTempoDeterminato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 3, "VP", dett.RedditiPensione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 4, "VP", dett.RedditiAssimilati);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 5, "VP", dett.AssegniConiuge);
                        // Fields 6 and 7 switch from "VP" to "N3", and 8 and 9 use "DT". The
                        // format code travels with each value, so a property and its code must be
                        // changed together when a field is edited.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 6, "N3", dett.GiorniDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 7, "N3", dett.GiorniPensione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 8, "DT", dett.DataInizioRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 9, "DT", dett.DataFineRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 10, "CB", dett.swInForza3112);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 11, "N1", dett.swPeriodiParticolari);
                        // Identifiers jump from 11 to 21 and later move in steps of ten (51, 61,
                        // 71 and so on). They are fixed positions, not a running count, so adding
                        // a field means choosing its own identifier rather than renumbering the
                        // ones after it.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 21, "VP", dett.RitenuteIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 22, "VP", dett.AddizionaleRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 23, "VP", dett.AddizionaleRegionaleAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 24, "VP", dett.AddizionaleRegionaleRapportiCessati);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 25, "VP", dett.AddizionaleComunaleSaldoAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 26, "VP", dett.AddizionaleComunaleAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 27, "VP", dett.AddizionaleComunaleSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 28, "VP", dett.AddizionaleComunaleRapportiCessati);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 29, "VP", dett.AddizionaleComunaleAccontoAnnoSuccessivo);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 30, "VP", dett.RitenuteIrpefSospese);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 31, "VP", dett.AddizionaleRegionaleSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 32, "VP", dett.AddizionaleRegionaleSospesaPerTrattenute);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 33, "VP", dett.AddizionaleComunaleSospesaAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 34, "VP", dett.AddizionaleComunaleSospesaSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 35, "VP", dett.AddizionaleComunaleSospesaTratSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 36, "VP", dett.AddizionaleComunaleSospesaTratAcconto);
                        // Fields 51 to 55 mix "AN", "CB" and "NP" codes, unlike the "VP" block
                        // before them. Each identifier keeps the code listed next to it.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 51, "AN", dett.AssistenzaFiscaleEsitoConguagli);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 52, "CB", dett.AssistenzaFiscaleswDiretta);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 53, "CB", dett.AssistenzaFiscaleVedereIstruzioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 54, "NP", dett.Integrativo730);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 55, "NP", dett.sw730Rettificativo);
                        // Fields 61 to 64 are a group of four, and the same four-part layout
                        // returns for 71 to 74, 81 to 84 and 91 to 94. In the first two of those,
                        // a fifth slot (75, 85) carries an extra value with its own code.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 61, "VP", dett.SaldoIrpefAPDichImpostaTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 62, "VP", dett.SaldoIrpefAPDichImportoRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 63, "VP", dett.SaldoIrpefAPDichNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 64, "VP", dett.SaldoIrpefAPDichNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 71, "VP", dett.AddRegionaleAPDichImportoTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 72, "VP", dett.AddRegionaleAPDichImportoRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 73, "VP", dett.AddRegionaleAPDichNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 74, "VP", dett.AddRegionaleAPDichNonRimborsato);
                        // Field 75 uses "N2" and the corresponding field 85 below uses "AN", while
                        // every neighbour uses "VP". The pairing of identifier and code is
                        // specific to each field.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 75, "N2", dett.AddRegionaleAPDichCodiceRegione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 81, "VP", dett.SaldoAddComunAPDichImpostaTrattenuta);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 82, "VP", dett.SaldoAddComunAPDichImportoRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 83, "VP", dett.SaldoAddComunAPDichNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 84, "VP", dett.SaldoAddComunAPDichNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 85, "AN", dett.SaldoAddComunAPDichCodiceComune);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 91, "VP", dett.CedolareDichiaranteImportoTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 92, "VP", dett.CedolareDichiaranteImportoRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 93, "VP", dett.CedolareSeccaDichNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 94, "VP", dett.CedolareSeccaDichNonRimborsato);
                        // This group uses 101, 102, 106 and 107, leaving 103 to 105 without a
                        // write. The next group starts at 111.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 101, "VP", dett.ImpSostPremiProdDichImportoTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 102, "VP", dett.ImpostaSostPremiDichNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 106, "VP", dett.ContribSolidDichiaranteImportoTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 107, "VP", dett.ContribSolidDichNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 111, "VP", dett.AccontoTassSepDichImpostaTrattenuta);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 112, "VP", dett.AccontoTassSeparataDichNonTrattenuto);
                        // Within 121 to 128 the codes alternate between "VP", "CB" and "AN". For
                        // example, 123 and 128 are "CB" and 125 is "AN".
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 121, "VP", dett.PrimoAccontoIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 122, "VP", dett.SecondoAccontoIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 123, "CB", dett.swMinorAccontoIrpefDichiarante);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 124, "VP", dett.AccontoAddizComDichImpostaTrattenuta);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 125, "AN", dett.AccontoAddizComDichCodiceComune);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 126, "VP", dett.CedolareSeccaPrimaRataAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 127, "VP", dett.CedolareSeccaSecondaRataAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 128, "CB", dett.swMinorAccontoCedolareDichiarante);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 131, "VP", dett.AccontiSospesi);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 132, "VP", dett.AccontoAddizionaleComunaleSospeso);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 133, "VP", dett.CedolareSeccaAccontiSospesi);
                        // Fields 141 to 143 and 151 to 153 are two parallel triples, taken from
                        // properties ending in Erario, Regione and Comune in the same order.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 141, "VP", dett.InteressiRateazioneErario);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 142, "VP", dett.InteressiRateazioneRegione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 143, "VP", dett.InteressiRateazioneComune);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 151, "VP", dett.InteressiRettificaErario);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 152, "VP", dett.InteressiRettificaRegione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 153, "VP", dett.InteressiRettificaComune);
                        // Fields 161 to 167 form a contiguous block of seven "VP" values, all from
                        // AssistenzaFiscaleSospesa properties.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 161, "VP", dett.AssistenzaFiscaleSospesaSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 162, "VP", dett.AssistenzaFiscaleSospesaRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 163, "VP", dett.AssistenzaFiscaleSospesaComunale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 164, "VP", dett.AssistenzaFiscaleSospesaTassazioneSep);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 165, "VP", dett.AssistenzaFiscaleSospesaImpSost);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 166, "VP", dett.AssistenzaFiscaleSospesaCedolareLocaz);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 167, "VP", dett.AssistenzaFiscaleSospesaContribSolid);
                        // From 261 on, the identifiers repeat the 61–133 layout shifted by 200,
                        // using the properties with Coniuge in their name. So 61 pairs with 261,
                        // 75 with 275, 125 with 325 and 133 with 333, and each pair shares its
                        // format code.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 261, "VP", dett.SaldoIrpefAPConiugeImpostaTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 262, "VP", dett.SaldoIrpefAPConiugeImportoRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 263, "VP", dett.SaldoIrpefAPConiugeNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 264, "VP", dett.SaldoIrpefAPConiugeNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 271, "VP", dett.AddRegionaleAPConiugeImpostaTrattenuta);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 272, "VP", dett.AddRegionaleAPConiugeImportoRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 273, "VP", dett.AddRegionaleAPConiugeNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 274, "VP", dett.AddRegionaleAPConiugeNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 275, "N2", dett.AddRegionaleAPConiugeCodiceRegione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 281, "VP", dett.SaldoAddComunAPConiugeImportoTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 282, "VP", dett.SaldoAddComunAPConiugeImportoRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 283, "VP", dett.SaldoAddComunAPConiugeNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 284, "VP", dett.SaldoAddComunAPConiugeNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 285, "AN", dett.SaldoAddComunAPConiugeCodiceComune);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 291, "VP", dett.CedolareConiugeImpostaTrat);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 292, "VP", dett.CedolareSeccaConiugeImpRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 293, "VP", dett.CedolareSeccaConiugeNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 294, "VP", dett.CedolareSeccaConiugeNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 301, "VP", dett.ImpSostPremiProdConiugeImportoTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 302, "VP", dett.ImpostaSostPremiConiugeNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 306, "VP", dett.ContribSolidConiugeImpTratt);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 307, "VP", dett.ContribSolidConiugeNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 311, "VP", dett.AccontoTassSepConiugeImpostaTrattenuta);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 312, "VP", dett.AccontoTassSeparataConiugeNonTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 321, "VP", dett.PrimoAccontoIrpefConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 322, "VP", dett.SecondoAccontoIrpefConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 323, "CB", dett.swMinorAccontoIrpefConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 324, "VP", dett.AccontoAddizComConiugeImpostaTrattenuta);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 325, "AN", dett.AccontoAddizComConiugeCodiceComune);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 326, "VP", dett.CedolareSeccaPrimaRataAccontoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 327, "VP", dett.CedolareSeccaSecondaRataAccontoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 328, "CB", dett.swMinorAccontoCedolareConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 331, "VP", dett.AccontiSospesiConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 332, "VP", dett.AccontoAddizionaleComunaleSospesoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 333, "VP", dett.CedolareSeccaAccontiSospesiConiuge);
                        // Fields 341 to 352 hold six numbered pairs. The odd identifier carries
                        // CodiceOnereN with "NP" and the following even one ImportoOnereN with
                        // "VP", so CodiceOnere4 goes to 347 and ImportoOnere4 to 348.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 341, "NP", dett.CodiceOnere1);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 342, "VP", dett.ImportoOnere1);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 343, "NP", dett.CodiceOnere2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 344, "VP", dett.ImportoOnere2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 345, "NP", dett.CodiceOnere3);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 346, "VP", dett.ImportoOnere3);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 347, "NP", dett.CodiceOnere4);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 348, "VP", dett.ImportoOnere4);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 349, "NP", dett.CodiceOnere5);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 350, "VP", dett.ImportoOnere5);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 351, "NP", dett.CodiceOnere6);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 352, "VP", dett.ImportoOnere6);
                        // Fields 361 to 378 run without gaps. Most use "VP", with 375 as "N3" and
                        // 376 as "DA".
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 361, "VP", dett.ImpostaLorda);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 362, "VP", dett.DetrazioniFamiliari);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 363, "VP", dett.DetrazioniFamiglieNumerose);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 364, "VP", dett.CreditoFamiglieNumerose);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 365, "VP", dett.CreditoFamiglieNumeroseNonRiconosciuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 366, "VP", dett.CreditoFamiglieNumeroseRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 367, "VP", dett.DetrazioniLavoroDipendente);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 368, "VP", dett.DetrazioniOneri);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 369, "VP", dett.DetrazioniCanoniLocazione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 370, "VP", dett.CreditoPerCanoni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 371, "VP", dett.CreditoPerCanoniNonRiconosciuto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 372, "VP", dett.CreditoPerCanoniRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 373, "VP", dett.TotaleDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 374, "VP", dett.CreditoImpostaEstero);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 375, "N3", dett.CodiceEstero);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 376, "DA", dett.AnnoRedditoEstero);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 377, "VP", dett.RedditoEstero);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 378, "VP", dett.ImpostaEstero);
                        // Fields 391 to 394 and 395 to 398 are parallel groups of four, the second
                        // taking the properties ending in Altro; 391 pairs with 395 and 394 with
                        // 398. Field 399 closes the block with a "CF" value.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 391, "N1", dett.CodiceBonus);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 392, "VP", dett.BonusErogato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 393, "VP", dett.BonusNonErogato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 394, "VP", dett.BonusRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 395, "N1", dett.CodiceBonusAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 396, "VP", dett.BonusErogatoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 397, "VP", dett.BonusNonErogatoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 398, "VP", dett.BonusRecuperatoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 399, "CF", dett.CodiceFiscaleBonusAltro);
                        // Fields 411 to 427 are contiguous. Fields 424 to 427 each carry a "CF"
                        // value from a separate property.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 411, "NP", dett.PrevidenzaComplementare);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 412, "VP", dett.ContibutiPrevCompEsclPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 413, "VP", dett.ContibutiPrevCompNonEsclPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 414, "VP", dett.TFRDestinatoAFondo);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 415, "DT", dett.DataIscrizioneFondo);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 416, "VP", dett.ContibutiPrevCompPrimaOccupazAnno);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 417, "VP", dett.ContibutiPrevCompEccedenti);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 418, "VP", dett.ContibutiPrevCompPrimaOccupazTotale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 419, "VP", dett.Differenziale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 420, "NP", dett.AnniResidui);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 421, "VP", dett.PrevCompFamiliariACarico);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 422, "VP", dett.PrevCompFamiliariACaricoDedotti);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 423, "VP", dett.PrevCompFamiliariACaricoNonDedotti);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 424, "CF", dett.CodiceFiscFamiliareACarico);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 425, "CF", dett.PrevidenzaCompCodiceFiscale1);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 426, "CF", dett.PrevidenzaCompCodiceFiscale2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 427, "CF", dett.PrevidenzaCompCodiceFiscale3);
                        // Fields 432 to 437 hold three numbered pairs of an "NP" code and a "VP"
                        // importo, so CodiceOnereDeducibile2 goes to 434 and
                        // ImportoOnereDeducibile2 to 435. The totals sit on either side at 431 and
                        // 440.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 431, "VP", dett.TotaleOneriEsclusiPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 432, "NP", dett.CodiceOnereDeducibile1);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 433, "VP", dett.ImportoOnereDeducibile1);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 434, "NP", dett.CodiceOnereDeducibile2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 435, "VP", dett.ImportoOnereDeducibile2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 436, "NP", dett.CodiceOnereDeducibile3);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 437, "VP", dett.ImportoOnereDeducibile3);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 438, "VP", dett.OneriDeducibiliSommeRestituite);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 439, "VP", dett.OneriDeducibiliResiduoAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 440, "VP", dett.TotaleOneriNoEsclusiPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 441, "NP", dett.ContributiEntiAssistenzialiDedotti);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 442, "VP", dett.ContributiEntiAssistenzialiNonDedotti);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 443, "CF", dett.CodiceFiscaleEnti);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 444, "CB", dett.AssicurazioniSanitarie);
                        // The next identifier after 444 is 455, and the block then runs without
                        // gaps up to 478.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 455, "VP", dett.ContrTrattPensFrontalieri);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 456, "VP", dett.RedditiFrontalieriTD);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 457, "VP", dett.CampioneLavoroDipendente);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 458, "VP", dett.CampioneLavoroDipendenteTD);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 459, "VP", dett.CampionePensione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 460, "VP", dett.CampionePensioneOrfani);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 461, "VP", dett.PensioneOrfani);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 462, "N3", dett.GiorniMarittimi);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 463, "VP", dett.AltriRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 464, "VP", dett.AbitazionePrincipale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 465, "N3", dett.PeriodoPensione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 466, "NP", dett.RedditiEsentiCodice);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 467, "VP", dett.RedditiEsenti);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 468, "NP", dett.RedditiEsentiCodice2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 469, "VP", dett.RedditiEsenti2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 470, "DA", dett.AnnoBonusStockOption);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 471, "NP", dett.EccedenzaBonusStockOption);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 472, "NP", dett.RitenuteBonusStockOption);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 473, "VP", dett.IrpefPost2802AnnoPrec);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 474, "VP", dett.IrpefPost2802);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 475, "VP", dett.IrpefDaVersare);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 476, "CB", dett.ApplicazioneMaggioreRitenuta);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 477, "AN", dett.CasiParticolari);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 478, "VP", dett.AltriDatiQuotaTFR);
                        // Fields 481 to 492 are contiguous except slot 489, which is written in
                        // two parts just below.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 481, "VP", dett.TitoloImpostaTotaleRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 482, "VP", dett.TitoloImpostaTotaleRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 483, "VP", dett.TitoloImpostaTotaleIrpefSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 484, "NP", dett.TitoloImpostaCausale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 485, "VP", dett.TitoloImpostaRedditiAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 486, "AN", dett.TitoloImpostaTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 487, "VP", dett.TitoloImpostaRitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 488, "VP", dett.TitoloImpostaRitenuteSospeseAltro);
                        // Slot 489 is written as two parts, "A89" then "B89", passed as strings
                        // where the neighbouring identifiers are integers. The same A/B labels
                        // appear later as "A07" in the dependant records, "A13" in "DC", and in
                        // "DF" pairs such as "A20"/"B20". Each label always sits in the slot of
                        // the number it replaces.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, "A89", "VP", dett.TitoloImpostaAnniPartecipazione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, "B89", "VP", dett.TitoloImpostaMesiPartecipazione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 490, "PC", dett.TitoloImpostaAliquota);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 491, "VP", dett.TitoloImpostaAnticReintegrate);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 492, "CF", dett.TitoloImpostaCodiceFiscale);
                        // Fields 496 to 501 have an Altro counterpart at 561 to 566, shifted by
                        // 65, so 496 pairs with 561 and 501 with 566.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 496, "VP", dett.LSUQuotaEsente);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 497, "VP", dett.LSUQuotaImponibile);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 498, "VP", dett.LSURitenuteIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 499, "VP", dett.LSUAddizionaleRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 500, "VP", dett.LSUIrpefSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 501, "VP", dett.LSUAddizionaleRegionaleSospesa);
                        // Fields 511 to 514 and 516 to 519 are parallel, the second group taking
                        // the Altro properties, so 511 pairs with 516 and 514 with 519. Between
                        // them, 515 uses "DA", and 520 to 522 follow the second group.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 511, "VP", dett.TassSeparataCompensiDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 512, "VP", dett.TassSeparataCompensiNoDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 513, "VP", dett.TassSeparataRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 514, "VP", dett.TassSeparataRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 515, "DA", dett.TassSeparataAnnoSuccessione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 516, "VP", dett.TassSeparataCompensiAltroDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 517, "VP", dett.TassSeparataCompensiAltroNoDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 518, "VP", dett.TassSeparataRitentuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 519, "VP", dett.TassSeparataRitentuteAltroSospese);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 520, "VP", dett.TassSeparataDetrazioniAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 521, "VP", dett.TassSeparataPeriodoImpostaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 522, "VP", dett.TassSeparataCodiceFiscaleAltro);
                        // Fields 531 to 535 hold RedditoCompresoPunto1 to 5, and 538 to 542 hold
                        // RedditoConguagliato to RedditoConguagliato5. The "CF" field 536 and the
                        // "N1" field 537 sit between them.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 531, "VP", dett.RedditoCompresoPunto1);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 532, "VP", dett.RedditoCompresoPunto2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 533, "VP", dett.RedditoCompresoPunto3);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 534, "VP", dett.RedditoCompresoPunto4);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 535, "VP", dett.RedditoCompresoPunto5);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 536, "CF", dett.CodiceFiscaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 537, "N1", dett.TipoPassaggio);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 538, "VP", dett.RedditoConguagliato);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 539, "VP", dett.RedditoConguagliato2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 540, "VP", dett.RedditoConguagliato3);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 541, "VP", dett.RedditoConguagliato4);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 542, "VP", dett.RedditoConguagliato5);
                        // Fields 543 to 554 are contiguous and all use "VP". They are taken from
                        // the properties carrying Altro in their name.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 543, "VP", dett.RitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 544, "VP", dett.AddizionaleRegionaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 545, "VP", dett.AddizionaleComunaleAccontoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 546, "VP", dett.AddizionaleComunaleSaldoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 547, "VP", dett.RitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 548, "VP", dett.AddizionaleRegionaleSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 549, "VP", dett.AddizionaleComunaleAccontoSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 550, "VP", dett.AddizionaleComunaleSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 551, "VP", dett.RedditiEsentiCodice1Altro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 552, "VP", dett.RedditiEsentiAmmontare1Altro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 553, "VP", dett.RedditiEsentiCodice2Altro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 554, "VP", dett.RedditiEsentiAmmontare2Altro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 561, "VP", dett.LSUQuotaEsenteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 562, "VP", dett.LSUQuotaImponibileAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 563, "VP", dett.LSURitenuteIrpefAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 564, "VP", dett.LSUAddizionaleRegionaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 565, "VP", dett.LSUIrpefSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 566, "VP", dett.LSUAddizionaleRegionaleSospesaAltro);
                        // Fields 571 to 579 and 581 to 589 are two parallel groups of nine; the
                        // second reads the same properties with suffix 2, so 571 pairs with 581
                        // and 579 with 589. Fields 596 to 602 use a shorter version of the same
                        // order for the Altro properties.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 571, "N1", dett.PremiCodice);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 572, "VP", dett.PremiAssoggettati);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 573, "VP", dett.PremiBenefit);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 574, "VP", dett.PremiBenefitPensioneComp);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 575, "VP", dett.PremiBenefitAssistenzaSanitaria);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 576, "VP", dett.ImpostaSostitutiva);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 577, "VP", dett.ImpostaSostitutivaSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 578, "VP", dett.PremiTassazioneOrdinaria);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 579, "VP", dett.PremiBenefitArticolo51);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 581, "N1", dett.PremiCodice2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 582, "VP", dett.PremiAssoggettati2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 583, "VP", dett.PremiBenefit2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 584, "VP", dett.PremiBenefitPensioneComp2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 585, "VP", dett.PremiBenefitAssistenzaSanitaria2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 586, "VP", dett.ImpostaSostitutiva2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 587, "VP", dett.ImpostaSostitutivaSospesa2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 588, "VP", dett.PremiTassazioneOrdinaria2);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 589, "VP", dett.PremiBenefit2Articolo51);
                        // Fields 591, 592 and 595 sit between the second premium group and the
                        // Altro group. They leave 590, 593 and 594 without a write.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 591, "VP", dett.DaSostitutivaAOrdinariaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 592, "VP", dett.DaOrdinariaASostitutivaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 595, "CF", dett.PremiCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 596, "N1", dett.PremiCodiceAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 597, "VP", dett.PremiAssoggettatiAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 598, "VP", dett.PremiBenefitAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 599, "VP", dett.ImpostaSostitutivaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 600, "VP", dett.ImpostaSostitutivaSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 601, "VP", dett.PremiTassazioneOrdinariaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 602, "VP", dett.PremiBenefitArticolo51Altro);
                        // Fields 611 to 613 are the last "DB" fields written with record number 1
                        // before the dependant block. The calls that follow keep section "DB" but
                        // change the record number.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 611, "CF", dett.OperazioniStraordinarieCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 612, "CB", dett.OperazioniStraordinarieVedereIstruzioni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 613, "CB", dett.OperazioniStraordinarieNonContinuativo);
                        //record familiari a carico
                        infofloppy("DB", azienda.CodiceFiscale, progr, 601, 1, "CB", dett.FamiliariswConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 601, 4, "CF", dett.FamiliariConiugeCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 601, 5, "N2", dett.FamiliariConiugeMesiCarico);
                        // Field 1 of record 602 is written only when at least one of the two flags
                        // is true. Fields 4 to 8 of that record are sent in every case, even when
                        // field 1 is not.
                        if (dett.FamiliariswPrimoFiglio == true || dett.FamiliariswPrimoFiglioDisabile == true)
                        {
                            // The disabled flag takes priority: with both flags true the letter is
                            // "D", and with only FamiliariswPrimoFiglio true it is "F".
                            string swtiporelazione = (dett.FamiliariswPrimoFiglioDisabile == true) ? "D" : "F";
                            infofloppy("DB", azienda.CodiceFiscale, progr, 602, 1, "AN", swtiporelazione);
                        }
                        infofloppy("DB", azienda.CodiceFiscale, progr, 602, 4, "CF", dett.FamiliariPrimoFiglioCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 602, 5, "N2", dett.FamiliariPrimoFiglioMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 602, 6, "N2", dett.FamiliariPrimoFiglioswMinore3anni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 602, "A07", "PC", dett.FamiliariPrimoFiglioPercDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 602, 8, "CB", dett.FamiliariPrimoFiglioPercDetraAlternativa);
                        // The guard accepts any of the three flags. When all three are false or
                        // null, record 603 gets no relationship letter, while its fields 4 to 8
                        // are still sent.
                        if (dett.FamiliariAltroswFiglio == true || dett.FamiliariAltroswAltroFamiliare == true || dett.FamiliariAltroswDisabile == true)
                        {
                            // The letter defaults to "F" and is overwritten by the checks that
                            // follow, so the last true flag wins: "D" beats "A", and "A" beats
                            // "F". For example, FamiliariAltroswFiglio and
                            // FamiliariAltroswAltroFamiliare both true, with
                            // FamiliariAltroswDisabile false, gives "A".
                            string swtiporelazione = (dett.FamiliariAltroswFiglio == true) ? "F" : "F";
                            if (dett.FamiliariAltroswAltroFamiliare == true) swtiporelazione = "A";
                            if (dett.FamiliariAltroswDisabile == true) swtiporelazione = "D";
                            infofloppy("DB", azienda.CodiceFiscale, progr, 603, 1, "AN", swtiporelazione);
                        }
                        infofloppy("DB", azienda.CodiceFiscale, progr, 603, 4, "CF", dett.FamiliariAltroCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 603, 5, "N2", dett.FamiliariAltroMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 603, 6, "N2", dett.FamiliariAltroswMinore3Anni);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 603, "A07", "PC", dett.FamiliariAltroPercDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, progr, 603, 8, "CB", dett.FamiliariAltroPercDetraAlternativa);

                        // Dependants 4 to 9 are stored as properties with a numeric suffix and are
                        // read by name through reflection. Each one lands in record 600 plus the
                        // suffix, so the properties ending in 5 go to record 605.
                        for (int contaltro = 4; contaltro < 10; contaltro++)
                        {
                            // Eight property names are built per suffix (the three flags,
                            // CodiceFiscale, MesiCarico, swMinore3Anni, PercDetrazione and
                            // PercDetraAlternativa). GetProperty returns null for a name the row
                            // type lacks, and the chained GetValue then throws, so all eight must
                            // exist for suffixes 4 to 9. The "as bool? == true" test treats both
                            // null and non-bool values as false.
                            if (dett.GetType().GetProperty("FamiliariAltroswFiglio" + contaltro.ToString()).GetValue(dett, null) as bool? == true || dett.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + contaltro.ToString()).GetValue(dett, null) as bool? == true || dett.GetType().GetProperty("FamiliariAltroswDisabile" + contaltro.ToString()).GetValue(dett, null) as bool? == true)
                            {
                                // The same precedence as record 603 applies: the letter defaults
                                // to "F" and becomes "A" or "D" when those flags are true, with
                                // "D" taking priority.
                                string swtiporelazione = (dett.GetType().GetProperty("FamiliariAltroswFiglio" + contaltro.ToString()).GetValue(dett, null) as bool? == true) ? "F" : "F";
                                if (dett.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + contaltro.ToString()).GetValue(dett, null) as bool? == true) swtiporelazione = "A";
                                if (dett.GetType().GetProperty("FamiliariAltroswDisabile" + contaltro.ToString()).GetValue(dett, null) as bool? == true) swtiporelazione = "D";
                                infofloppy("DB", azienda.CodiceFiscale, progr, 600+ contaltro, 1, "AN", swtiporelazione);
                            }
                            // Fields 4 to 8 are sent for every suffix from 4 to 9, whether or not
                            // a relationship letter was written for that slot.
                            infofloppy("DB", azienda.CodiceFiscale, progr, 600 + contaltro, 4, "CF", dett.GetType().GetProperty("FamiliariAltroCodiceFiscale" + contaltro.ToString()).GetValue(dett, null) as string);
                            // An "as" cast yields null when the boxed value is of another type.
                            // For example, a decimal stored in FamiliariAltroMesiCarico4 would
                            // reach infofloppy as null, so each cast here has to match the
                            // property's declared type.
                            infofloppy("DB", azienda.CodiceFiscale, progr, 600 + contaltro, 5, "N2", dett.GetType().GetProperty("FamiliariAltroMesiCarico" + contaltro.ToString()).GetValue(dett,null) as int?);
                            infofloppy("DB", azienda.CodiceFiscale, progr, 600 + contaltro, 6, "N2", dett.GetType().GetProperty("FamiliariAltroswMinore3Anni" + contaltro.ToString()).GetValue(dett,null) as int?);
                            infofloppy("DB", azienda.CodiceFiscale, progr, 600 + contaltro, "A07", "PC", dett.GetType().GetProperty("FamiliariAltroPercDetrazione" + contaltro.ToString()).GetValue(dett,null) as decimal?);
                            infofloppy("DB", azienda.CodiceFiscale, progr, 600 + contaltro, 8, "CB", dett.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + contaltro.ToString()).GetValue(dett,null) as bool?);
                        }
                        // Record 610 closes the dependant block with a single field 1, sent with
                        // "PC".
                        infofloppy("DB", azienda.CodiceFiscale, progr, 610, 1, "PC", dett.FamiiliariPercentualeFamiglieNumerose);
                        //rimborsi imposta su canoni EAV
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 701, "NP", dett.RimborsiBeniAnno);
                        // Fields 701 to 706 come from the base RimborsiBeni properties, and 707 to
                        // 713 from the properties carrying Altro.
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 702, "NP", dett.RimborsiBeniCodiceDetraibile);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 703, "NP", dett.RimborsiBeniCodiceDeducibile);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 704, "VP", dett.RimborsiBeniImporto);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 705, "CF", dett.RimborsiBeniCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 706, "CB", dett.RimborsiBeniswDipendente);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 707, "CF", dett.RimborsiBeniCodiceFiscaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 708, "CF", dett.RimborsiBeniAnnoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 709, "NP", dett.RimborsiBeniCodiceDetraibileAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 710, "NP", dett.RimborsiBeniCodiceDeducibileAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 711, "VP", dett.RimborsiBeniImportoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 712, "CF", dett.RimborsiBeniCodiceFiscaleSpesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, progr, recordequals1, 713, "CB", dett.RimborsiBeniswDipendenteAltro);
                        //Record D3 INPS/INAIL
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 1, "N10", dett.DatiPrevidenzialiMatricolaAzienda);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 2, "CB", dett.DatiPrevidenzialiswINPS);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 3, "CB", dett.DatiPrevidenzialiswAltroEnte);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 4, "VP", dett.DatiPrevidenzialiImponibilePrevidenziale);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 5, "VP", dett.DatiPrevidenzialiImponibileIVS);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 6, "VP", dett.DatiPrevidenzialiContributiTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 7, "CB", dett.DatiPrevidenzialiswTuttiMesiEMENS);
                        // The flag records whether any monthly property holds a value at all,
                        // which is a separate question from whether it is true. It gates the
                        // optional write after the loop.
                        bool addized01012019 = false;
                        StringBuilder strbuild = new StringBuilder();
                        // Month properties carry a two-digit suffix from "01" to "12", built with
                        // ToString("00"). The loop covers i from 1 to 12 and needs all twelve
                        // properties to exist.
                        for (int i = 1; i < 13; i++)
                        {
                            bool? swv = dett.GetType().GetProperty("DatiPrevidenzialiswUniemens" + i.ToString("00")).GetValue(dett, null) as bool?;
                            if (swv != null) addized01012019 = true;
                            // Each month adds exactly one character, "1" for true and "0" for
                            // false or null, so the string is always twelve characters. For
                            // example, true for January and March only gives "101000000000".
                            if (swv == true) strbuild.Append("1"); else strbuild.Append("0");
                        }
                        // Field 8 is sent only when at least one month is non-null. Twelve nulls
                        // leave it out entirely, while twelve false values send "000000000000".
                        if (addized01012019) infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 8, "CB12", strbuild.ToString());
                        // Fields 9 to 34 come from single properties and are written without any
                        // guard, with "A13" taking slot 13.
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 9, "CF", dett.INPDAPCodiceFiscaleAmministrazione);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 10, "AN", dett.INPDAPCodiceIdentificativo);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 11, "CB", dett.NoiPaDichiarante);
                        // Fields 12 to 16 are an "NP" group, one value per cassa property, with
                        // the A-labelled slot 13 among them.
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 12, "NP", dett.INPDAPCassaPensionistica);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, "A13", "NP", dett.INPDAPCassaPrevidenziale);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 14, "NP", dett.INPDAPCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 15, "NP", dett.INPDAPCassaENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 16, "NP", dett.INPDAPCassaENAM);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 17, "DA", dett.INPDAPAnnoRiferimento);
                        // From 18 to 34 the values come in groups of three or two from INPDAP
                        // properties, all sent with "VP".
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 18, "VP", dett.INPDAPImponibilePensionistico);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 19, "VP", dett.INPDAPContributiPensionistici);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 20, "VP", dett.INPDAPContributiPensionisticiTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 21, "VP", dett.INPDAPImponibiliiTFS);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 22, "VP", dett.INPDAPContributiTFS);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 23, "VP", dett.INPDAPContributiTFSTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 24, "VP", dett.INPDAPImponibileTFR);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 25, "VP", dett.INPDAPContributiTFR);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 26, "VP", dett.INPDAPImponibileCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 27, "VP", dett.INPDAPContributiCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 28, "VP", dett.INPDAPContributiCassaCreditoTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 29, "VP", dett.INPDAPImponibileENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 30, "VP", dett.INPDAPContributiENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 31, "VP", dett.INPDAPContributiENPDEPTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 32, "VP", dett.INPDAPImponibileENAM);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 33, "VP", dett.INPDAPContributiENAM);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 34, "VP", dett.INPDAPContributiENAMTrattenuti);
                        // The builder and the flag are reset before each reuse. Without the reset,
                        // the next string would start with the previous twelve characters, and the
                        // flag could stay true from the earlier loop.
                        strbuild.Length = 0;
                        addized01012019 = false;
                        for (int i = 1; i < 13; i++)
                        {
                            bool? swv = dett.GetType().GetProperty("INPDAPUniemens" + i.ToString("00")).GetValue(dett, null) as bool?;
                            if (swv != null) addized01012019 = true;
                            if (swv == true) strbuild.Append("1"); else strbuild.Append("0");
                        }
                        // Field 35 is sent only when at least one INPDAPUniemens month is
                        // non-null. Field 36 has no such condition, so its twelve characters are
                        // sent even when they are all zeros.
                        if (addized01012019) infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 35, "CB", dett.INPDAPUniemensTutti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 36, "CB12", strbuild.ToString());
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 37, "CF", dett.INPDAPCodiceFiscaleSoggetto);
                        // The builder and flag are reset again so that the next twelve months
                        // start from an empty string.
                        strbuild.Length = 0;
                        addized01012019 = false;
                        for (int i = 1; i < 13; i++)
                        {
                            bool? swv = dett.GetType().GetProperty("INPDAPPeriodoDenuncia" + i.ToString("00")).GetValue(dett, null) as bool?;
                            if (swv != null) addized01012019 = true;
                            if (swv == true) strbuild.Append("1"); else strbuild.Append("0");
                        }
                        // Field 38 is sent on every row, as "000000000000" when no
                        // INPDAPPeriodoDenuncia month is true.
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 38, "CB12", strbuild.ToString());
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 39, "CF", dett.INPDAPCodiceFiscaleConguaglio);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 40, "VP", dett.INPDAPImponibileConguaglio);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 41, "CF", dett.CodiceFiscalePerDenuncia);
                        // A fresh twelve-character string is built for PeriodiRetributiviDenuncia
                        // months 01 to 12.
                        strbuild.Length = 0;
                        addized01012019 = false;
                        for (int i = 1; i < 13; i++)
                        {
                            bool? swv = dett.GetType().GetProperty("PeriodiRetributiviDenuncia" + i.ToString("00")).GetValue(dett, null) as bool?;
                            if (swv != null) addized01012019 = true;
                            if (swv == true) strbuild.Append("1"); else strbuild.Append("0");
                        }
                        // Field 42 is sent on every row, whatever the flag computed in the loop
                        // above holds.
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 42, "CB12", strbuild.ToString());
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 43, "VP", dett.DatiPrevidCollaboratoriCompensi);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 44, "VP", dett.DatiPrevidCollaboratoriContributiDovuti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 45, "VP", dett.DatiPrevidCollaboratoriContributiTratten);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 46, "VP", dett.DatiPrevidCollaboratoriContributiVersati);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 47, "CB", dett.DatiPrevidCollaboratoriswMesiTuttiEmens);
                        // The reset prepares the fourth monthly string, taken from
                        // DatiPrevidenzialiswMesiCollab 01 to 12.
                        strbuild.Length = 0;
                        addized01012019 = false;
                        for (int i = 1; i < 13; i++)
                        {
                            bool? swv = dett.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + i.ToString("00")).GetValue(dett, null) as bool?;
                            if (swv != null) addized01012019 = true;
                            if (swv == true) strbuild.Append("1"); else strbuild.Append("0");
                        }
                        // Field 48 follows the same rule as field 8: it is written only if some
                        // month is non-null.
                        if (addized01012019) infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 48, "CB12", strbuild.ToString());
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 49, "AN", dett.DatiPrevidenzialiTipoParasubordinato);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 50, "CF", dett.DatiPrevidenzialiCodiceFiscalePPAA);
                        // Field 51 is the only one sent with "CN". Fields 55 to 58 and 60 use "VN"
                        // instead of the "VP" used by fields 43 to 46.
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 51, "CN", dett.AltriEntiCodiceFiscale);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 52, "AN", dett.AltriEntiDenominazione);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 53, "AN", dett.AltriEntiCodiceAzienda);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 54, "AN", dett.AltriEntiCategoria);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 55, "VN", dett.AltriEntiImponibile);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 56, "VN", dett.AltriEntiContributiDovuti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 57, "VN", dett.AltriEntiContributiTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 58, "VN", dett.AltriEntiContributiVersati);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 59, "CB", dett.AltriEntiswAltriContributi);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 60, "VN", dett.AltriEntiImportoAltriContributi);
                        //D4 INAIL
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 71, "AN", dett.INAILQualifica);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 72, "N11", dett.INAILPAT);
                        // Fields 73 and 74 use "D4", a code that appears nowhere else in this
                        // method.
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 73, "D4", dett.INAILDataInizio);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 74, "D4", dett.INAILDataIFine);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 75, "AN", dett.INAILCodiceComune);
                        infofloppy("DC", azienda.CodiceFiscale, progr, recordequals1, 76, "CB", dett.INAILPersonaleViaggiante);
                        //D5 TFR
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 801, "VP", dett.TFRSommeAnno);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 802, "VP", dett.TFRAccontiAnno);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 803, "VP", dett.TFRDetrazioniAnno);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 804, "VP", dett.TFRRitenuteAnno);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 805, "VP", dett.TFRRitenuteSospeseAnno);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 806, "VP", dett.TFRRitenuteAnniPrecedenti);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 807, "VP", dett.TFRRitenuteAnniPrecedentiSospese);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 808, "PC", dett.TFRQuoteSpettanti2122);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 809, "VP", dett.TFRAccantonamentoAl2000);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 810, "VP", dett.TFRAccantonamentoDal2001);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 811, "VP", dett.TFRVersatoAlFondoAl2000);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 812, "VP", dett.TFRVersatoAlFondoDal2001);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 813, "VP", dett.TFRVersatoAlFondoDal2007);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 814, "DT", dett.TFRDataInizioRapportoLavoro);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 815, "DT", dett.TFRDataCessazioneRapportoLavoro);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 816, "VP", dett.TFRQuotaEccedente);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 817, "NP", dett.TFRGiorniSospensione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 818, "CB", dett.TFRswTempoDeterminato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 819, "CF", dett.TFRCodiceFiscaleOperazioniStraordinarie);
                        // Each A/B pair splits one slot into two values, the "A" part with "NP"
                        // and the "B" part with "N2". For example, slot 820 becomes "A20" with
                        // TFRAnniCommisurazione and "B20" with TFRMesiCommisurazione.
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A20", "NP", dett.TFRAnniCommisurazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B20", "N2", dett.TFRMesiCommisurazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A21", "NP", dett.TFRAnnoConvenzionale);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B21", "N2", dett.TFRMesiConvenzionale);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A22", "NP", dett.TFRAnniPartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B22", "N2", dett.TFRMesiPartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 823, "PC", dett.TFRPercentualePartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 824, "VP", dett.TFRIndennitaEquipollenteErogata);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 825, "AN", dett.TFRTitoloIndennitaEquipollenteErogata);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 826, "NP", dett.TFRIndennitaEquipollenteRata);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 827, "NP", dett.TFRIndennitaEquipollenteTipoRata);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 828, "VP", dett.TFRIndennitaEquipollenteAnniPrecedenti);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 829, "DA", dett.TFRIndennitaEquipollAnnoUltimaErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 830, "VP", dett.TFRAltreIndennitaErogate);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 831, "AN", dett.TFRAltreIndennitaErogateTitolo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 832, "VP", dett.TFRAltreIndennitaErogateAnniPrecedenti);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 833, "DA", dett.TFRAltreIndennitaAnnoUltimaErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 834, "CF", dett.TFRAltreIndennitaCodFiscaleSostituto);
                        // Slots 835 to 837 repeat the commisurazione, convenzionali and part-time
                        // pattern of 820 to 822 for the TFR2000 properties.
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A35", "NP", dett.TFR2000IndEquipAnniCommisurazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B35", "N2", dett.TFR2000IndEquipMesiCommisurazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A36", "NP", dett.TFR2000IndEquipAnniConvenzionali);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B36", "N2", dett.TFR2000IndEquipMesiConvenzionali);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A37", "NP", dett.TFR2000IndEquipAnniPartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B37", "N2", dett.TFR2000IndEquipMesiiPartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 838, "PC", dett.TFR2000IndEquipPercentualePartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 839, "VP", dett.TFR2000IndEquipAmmontareMaturato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 840, "VP", dett.TFR2000IndEquipAmmontareErogato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 841, "AN", dett.TFR2000IndEquipAmmontareErogatoTitolo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 842, "NP", dett.TFR2000IndEquipRata);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 843, "NP", dett.TFR2000IndEquipTipoRata);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 844, "VP", dett.TFR2000IndEquipAmmontareErogatoAnniPrec);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 845, "DA", dett.TFR2000IndEquipAnnoUltimaErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 846, "VP", dett.TFR2000IndEquipAmmontareDestinatoAFondo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 847, "PC", dett.TFR2000IndEquiPercentualeDestinatoAFondo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 848, "VP", dett.TFR2000IndEquipRiduzioniFondo);
                        // Fields 849 to 853 are a block of five for the TFR2000 AltreInden
                        // properties, ending with a "CF" value at 853.
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 849, "VP", dett.TFR2000AltreIndenAmmontareErogato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 850, "AN", dett.TFR2000AltreIndenAmmontareErogatoTitolo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 851, "VP", dett.TFR2000AltreIndenAmmontErogatoAnniPrec);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 852, "DA", dett.TFR2000AltreIndenAnnoUltimaErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 853, "CF", dett.TFR2000AltreIndenCodFiscSostituto);
                        // Fields 854 and 855 use "CB" and 856 uses "CF", just before the TFR2001
                        // A/B slots 857 to 859.
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 854, "CB", dett.TFR2001DatoreLavoro);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 855, "CB", dett.TFR2001FondoTesoreria);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 856, "CF", dett.TFR2001CFDatoreLavoro);
                        // Slots 857 to 859 repeat the same A/B pattern for the TFR2001 properties,
                        // followed by fields 860 to 873 without gaps.
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A57", "NP", dett.TFR2001IndEquipAnniCommisurazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B57", "N2", dett.TFR2001IndEquipMesiCommisurazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A58", "NP", dett.TFR2001IndEquipAnniConvenzionali);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B58", "N2", dett.TFR2001IndEquipMesiiConvenzionali);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A59", "NP", dett.TFR2001IndEquipAnniPartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B59", "N2", dett.TFR2001IndEquipMesiPartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 860, "PC", dett.TFR2001IndEquipPercentualePartTime);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 861, "VP", dett.TFR2001IndEquipImportoMaturato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 862, "VP", dett.TFR2001IndEquipAmmontareErogato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 863, "AN", dett.TFR2001IndEquipAmmontareErogatoTitolo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 864, "NP", dett.TFR2001IndEquipAmmontareErogRata);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 865, "NP", dett.TFR2001IndEquipAmmontareErogTipoRata);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 866, "VP", dett.TFR2001IndEquipAmmontErogatoAnniPrec);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 867, "DA", dett.TFR2001IndEquipAnnoUltimaErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 868, "VP", dett.TFR2001IndEquipAmmontareDestinatoFondo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 869, "VP", dett.TFR2001AltreIndenAmmontareErogato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 870, "AN", dett.TFR2001AltreIndenAmmontareErogatoTitoli);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 871, "VP", dett.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 872, "DA", dett.TFR2001AltreIndenAnnoUltimaErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 873, "CF", dett.TFR2001IncentivoEsodoCodFiscSostituto);
                        // Field 874 uses "N1", and slot 875 is split into "A75" and "B75" for
                        // FormaCapitale years and months.
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 874, "N1", dett.FormaCapitaleNaturaIscritto);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A75", "NP", dett.FormaCapitaleAnniContribuzione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B75", "N2", dett.FormaCapitaleMesiContribuzione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 876, "VP", dett.FormaCapitaleAmmontareErogato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 877, "AN", dett.FormaCapitaleAmmontareErogatoTitolo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 878, "VP", dett.FormaCapitaleAmmontareErogatoAnniPrec);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 879, "DA", dett.FormaCapitaleAnnoUltimaErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 880, "CF", dett.FormaCapitaleCodiceFiscaleSostituto);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 881, "NP", dett.FormaCapitaleCasella478);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 882, "NP", dett.FormaCapitaleTFRDestinatoFondo);
                        // Slot 883 repeats the A/B split for the FormaCapitale2001 properties, and
                        // the block then continues at 884.
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A83", "NP", dett.FormaCapitale2001AnniContribuzione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B83", "N2", dett.FormaCapitale2001MesiContribuzione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 884, "VP", dett.FormaCapitale2001AmmontareErogato);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 885, "AN", dett.FormaCapitale2001AmmontareErogatoTitolo);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 886, "VP", dett.FormaCapitale2001AmmontErogatoAnniPrec);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 887, "DA", dett.FormaCapitale2001AnnoUltimaErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 888, "VP", dett.FormaCapitale2001RedditiGiaAssoggettati);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 889, "CB", dett.FormaCapitale2001VecchiIscritti);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 890, "VP", dett.FormaCapitaleRetribuzioneBiennio);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 891, "PC", dett.FormaCapitaleAliquota);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 892, "VP", dett.TFRRapportiCessatiErogazione);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 893, "VP", dett.TFRRapportiCessatiTotaleImponibile);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 894, "VP", dett.TFRDatiRiepilogativiRedditoRiferimento);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 895, "CB", dett.TFRDatiRiepilogativiVedereIstruzioni);
                        // Slots 896 and 897 are split differently from the others: the "A" part
                        // uses "PC" and the "B" part uses "AN".
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A96", "PC", dett.TFRDatiRiepilogativiAliquota1);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B96", "AN", dett.TFRDatiRiepilogativiClausola1);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "A97", "PC", dett.TFRDatiRiepilogativiAliquota2);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, "B97", "AN", dett.TFRDatiRiepilogativiClausola2);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 898, "VP", dett.TFRDatiRiepilogativiRiduzioni);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 899, "VP", dett.TFRDatiRiepilogativiTotaleImponibile);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 900, "VP", dett.TFRDatiRiepilogativiImpostaComplessiva);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 901, "VP", dett.TFRDatiRiepilogativiDetrazioniImposta);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 902, "VP", dett.TFRDatiRiepilogativiDetrazioni200308);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 903, "VP", dett.TFRDatiRiepilogativiRitenuteAnniPrec);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 904, "VP", dett.TFRDatiRiepilogativiRitenAnniPrecSospese);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 905, "VP", dett.TFRDatiRiepilogativiRitenute);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 906, "VP", dett.TFRDatiRiepilogativiRitenuteSospese);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 907, "VP", dett.TFRDatiRiepilogativiImportoTassOrdinaria);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 908, "VP", dett.TFRDatiRiepilogativiTassOrdAnniPrec);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 909, "VP", dett.TFRDatiRiepilogativiCompensaz332003);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 910, "VP", dett.TFRDatiRiepilogativiCompensazPost2007);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 911, "VP", dett.TFRDatiRiepilogativiRivalAssoggettate);
                        // After 911 the identifiers jump to 914 to 916 and end with 920, leaving
                        // 912, 913 and 917 to 919 without a write.
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 914, "CF", dett.CodiceFiscaleDipendenteDeceduto);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 915, "CF", dett.CodiceFiscaleAventeDiritto);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 916, "PC", dett.QuotaSpettanteIndennitaErogate);
                        infofloppy("DF", azienda.CodiceFiscale, progr, recordequals1, 920, "PC", dett.ImpostaSostitutivaSaldo);
                        //Sezione VV                        
                        if (dett.Rigo == 1)//2021
                        {
                            // contaannot numbers the notes from 1 and doubles as their field
                            // identifier in section "DN".
                            int contaannot = 1;
                            foreach (var annotazione in lstAnnotazioni770.Where(x => x.IdTestata == progressivo.Id))
                            {
                                // Only the first 43 notes are written, with identifiers 1 to 43.
                                // Later notes are still iterated but skipped, and since no sort is
                                // applied they arrive in the provider's order.
                                if (contaannot < 44)
                                {
                                    // Each note contributes only bridator code, in "AN" format, to the
                                    // "DN" section of the same record.
                                    infofloppy("DN", azienda.CodiceFiscale, progr, recordequals1, contaannot, "AN", annotazione.Codice);
                                    // The counter advances only when a note is written, so
                                    // identifiers stay contiguous from 1.
                                    contaannot++;
                                }
                            }
                        }
                        // This runs once per row, after every section of the row has been sent and
                        // while rigoattuale and progressivoattuale still identify it.
                        scrivirecord(file770, recorddati);
                        // Clearing both markers keeps them null between rows and after the loop
                        // ends, so they are set only while a row is being built.
                        rigoattuale = null;
                        progressivoattuale = null;
                    }
                }
            }
        }
    }
}
