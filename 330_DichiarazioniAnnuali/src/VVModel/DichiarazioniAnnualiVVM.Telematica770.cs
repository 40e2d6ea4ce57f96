/*
 * Turns the stored annual data of one company into per-recipient records of a telematic file.
 * provider.GetDatiStampa supplies headers, detail rows and annotations for the company and
 * AnnoRedditi. Headers are walked in ascending Progressivo, optionally narrowed to those listed in
 * idld, and each selected header gets a FileTelematicoCURigoD call. Each detail row of that
 * header, in ascending Rigo, then opens a G record with intestarigocu, adds its values through
 * infofloppy in the DB, DC, DF and (for Rigo 1) DN sections, and is written with scrivirecord. The
 * method relies on shared class state: rigoattuale and progressivoattuale name the row being
 * built, recorddati is what scrivirecord receives, StringaStampa takes a progress message, and
 * TipoRettificaCU changes how a selection is handled.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria;
using System.Text;

using DichiarazioniAnnuali.Entity;
using DichiarazioniAnnuali.Model;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using GestioneAnagrafica.Model;
using DichiarazioniAnnuali.Provider;
using static DichiarazioniAnnuali.DichiarazioniAnnuali;
using Controlli;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Takes the company, the open writer, the substitute's signature date and an optional
        /// selection. With idld null, every header of the year is processed; with a list, only
        /// headers whose Id equals some InfoCud.IdTestata. file770 is used only by scrivirecord,
        /// once per detail row, and datafirmasostituto is handed unchanged to every
        /// FileTelematicoCURigoD call. Nothing is returned: the output is the records written and
        /// the shared fields set along the way.
        /// </summary>
        private void FileTelematicoCULD2017(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idld)
        {
            ObservableCollection<Ldtestata770> Ldtestata770 = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> Lddettaglio770 = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> Annotazioni770 = new ObservableCollection<Annotazioni770>();

            // GetDatiStampa assigns all three collections through its out parameters, so the empty
            // instances created just above are replaced and everything below reads the provider's
            // data for AnnoRedditi. Headers, detail rows and annotations are linked later only by
            // IdTestata matching a header Id.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out Ldtestata770, out Lddettaglio770, out Annotazioni770);

            // Declared outside the loop and reassigned for each selected header, so after the loop
            // it holds the last recipient loaded; within an iteration it is read only after that
            // header's own assignment.
            DichiarazioniAnnuali.Model.PercipienteStampa percipiente = null;
            // Loaded once, before the loop, with azienda.Id and annoredditi, and the same instance
            // is passed to every D record call, so all headers share one set of company data.
            AziendaStampa AziendaFirmataria = provider.GetDatiAnagraficiAzienda(azienda.Id, annoredditi);

            ObservableCollection<int?> LdtestataStatiEstinti = new ObservableCollection<int?>(Ldtestata770.Select(x => x.IdEstinto).Distinct());

            // OrderBy sorts ascending and is stable, so headers with the same Progressivo keep the
            // provider's order. Example: Progressivo values 3, 1, 2 are processed as 1, 2, 3, and
            // their records are produced in that order.
            foreach (Ldtestata770 item in Ldtestata770.OrderBy(x => x.Progressivo))
            {
                // A null selection lets every header through. Otherwise the header passes only if
                // some InfoCud has IdTestata equal to its Id. With idld holding IdTestata 5 and 9,
                // a header with Id 7 is skipped entirely, with no D record call and no detail
                // rows. An empty but non-null idld therefore skips every header.
                if (idld == null || idld.FirstOrDefault(x => x.IdTestata == item.Id) != null)
                {
                    // Copied once per header. Every infofloppy call below passes this value as the
                    // recipient key, so all fields of all rows of the header carry the same
                    // progressive.
                    short ProgressivoPercipiente = item.Progressivo;

                    // Loaded for each header by IdAnagrafica and AnnoRedditi. The result feeds the
                    // progress message and the D record call.
                    percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);

                    // Overwritten for each header, so StringaStampa shows the company and
                    // recipient of the header currently being processed.
                    StringaStampa = $"Creazione record di tipo D del volume {azienda.RagionprineVane} {percipiente.RagionprineVane}";

                    // Three cases decide the last argument of the D record call. With no selection
                    // it is null. With a selection and TipoRettificaCU.Codice equal to "R" it is
                    // also null. With a selection and any other code it is the ProgressivoEntratel
                    // of the matching InfoCud. Because both operators short-circuit,
                    // TipoRettificaCU is read only when idld is not null.
                    if (idld != null && TipoRettificaCU.Codice != "R")
                    {
                        // The same predicate already matched this header at the selection check,
                        // so x is not null here. With duplicate IdTestata entries, the first one
                        // in idld supplies ProgressivoEntratel.
                        var x = idld.FirstOrDefault(x => x.IdTestata == item.Id);
                        // The fourth argument is null and item.Progressivo is passed as the
                        // progressive. This call differs from the one in the else branch only in
                        // its last argument, and it runs before any detail row of the header is
                        // handled.
                        FileTelematicoCURigoD(azienda, percipiente, item, null, AziendaFirmataria, item.Progressivo,
                        datafirmasostituto, x.ProgressivoEntratel);
                    }
                    else
                    {
                        // Reached with no selection, or with a selection under code "R". In both
                        // cases the Entratel progressive is null.
                        FileTelematicoCURigoD(azienda, percipiente, item, null, AziendaFirmataria, item.Progressivo,
                        datafirmasostituto, null);
                    }

                    //Lddettaglio770
                    if (idld == null || TipoRettificaCU.Codice != "A")
                    {
                        // Rows are written in ascending Rigo order. A header with no detail rows
                        // produces only bridator D record.
                        foreach (var DettaglioItem in Lddettaglio770.Where(x => x.IdTestata == item.Id).OrderBy(x => x.Rigo))
                        {
                            // Detail rows get here only when there is no selection or
                            // TipoRettificaCU.Codice is not "A". A selection under code "A" leaves
                            // each header with its D record call alone. intestarigocu is called
                            // with "G", the company tax code, the row's Rigo and the header's
                            // Progressivo before any field is added, so it always comes first for
                            // a row.
                            intestarigocu("G", azienda.CodiceFiscale, DettaglioItem.Rigo, item.Progressivo, null, null);
                            // These two fields name the row being built while bridator fields are
                            // added. They are cleared again only after the record is written.
                            rigoattuale = DettaglioItem.Rigo;
                            // Holds the same value as ProgressivoPercipiente, the key passed to
                            // every infofloppy call of this row.
                            progressivoattuale = item.Progressivo;

                            // Fields of the DB, DC, DF and DN sections use frame 1, except the
                            // family slots, which pass 601 to 610 in this position. Field ids
                            // repeat across frames: field 1, for example, exists in frame 1 and in
                            // frames 601 to 610. Section, frame and field id together therefore
                            // name one slot.
                            const int frame = 1;

                            // Every call uses the same argument order: section code, company tax
                            // code, recipient progressive, frame, field id, format code, value.
                            // The value types differ between calls and are passed as the entity
                            // exposes them, each with its own format code.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 1, "VP", DettaglioItem.RedditiDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 2, "VP", DettaglioItem.RedditiDetrazioniTempoDeterminato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 3, "VP", DettaglioItem.RedditiPensione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 4, "VP", DettaglioItem.RedditiAssimilati);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 5, "VP", DettaglioItem.AssegniConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 6, "N3", DettaglioItem.GiorniDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 7, "N3", DettaglioItem.GiorniPensione);
                            // Fields 8 and 9 pass DT, the same format used for other dates of the
                            // DB section such as DataIscrizioneFondo at 415.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 8, "DT", DettaglioItem.DataInizioRapportoLavoro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 9, "DT", DettaglioItem.DataFineRapportoLavoro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 10, "CB", DettaglioItem.swInForza3112);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 11, "N1", DettaglioItem.swPeriodiParticolari);
                            // Ids jump from 11 to 21 here, and ids in between are not passed for
                            // this row. The same holds for every later gap, such as 36 to 51 and
                            // 54 to 61.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 21, "VP", DettaglioItem.RitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 22, "VP", DettaglioItem.AddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 23, "VP", DettaglioItem.AddizionaleRegionaleAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 24, "VP", DettaglioItem.AddizionaleRegionaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 25, "VP", DettaglioItem.AddizionaleComunaleSaldoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 26, "VP", DettaglioItem.AddizionaleComunaleAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 27, "VP", DettaglioItem.AddizionaleComunaleSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 28, "VP", DettaglioItem.AddizionaleComunaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 29, "VP", DettaglioItem.AddizionaleComunaleAccontoAnnoSuccessivo);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 30, "VP", DettaglioItem.RitenuteIrpefSospese);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 31, "VP", DettaglioItem.AddizionaleRegionaleSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 32, "VP", DettaglioItem.AddizionaleRegionaleSospesaPerTrattenute);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 33, "VP", DettaglioItem.AddizionaleComunaleSospesaAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 34, "VP", DettaglioItem.AddizionaleComunaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 35, "VP", DettaglioItem.AddizionaleComunaleSospesaTratSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 36, "VP", DettaglioItem.AddizionaleComunaleSospesaTratAcconto);
                            // Fields 51 to 54 mix one AN value with three CB flags.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 51, "AN", DettaglioItem.AssistenzaFiscaleEsitoConguagli);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 52, "CB", DettaglioItem.AssistenzaFiscaleswDiretta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 53, "CB", DettaglioItem.AssistenzaFiscaleVedereIstruzioni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 54, "CB", DettaglioItem.sw730Integrativo);
                            // Ids 61 to 85 hold the Dich values. The Coniuge values further down
                            // reuse the same ids plus 200, so 61 pairs with 261, 75 with 275 and
                            // 85 with 285, which lets one group be checked against the other.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 61, "VP", DettaglioItem.SaldoIrpefAPDichImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 62, "VP", DettaglioItem.SaldoIrpefAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 63, "VP", DettaglioItem.SaldoIrpefAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 64, "VP", DettaglioItem.SaldoIrpefAPDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 71, "VP", DettaglioItem.AddRegionaleAPDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 72, "VP", DettaglioItem.AddRegionaleAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 73, "VP", DettaglioItem.AddRegionaleAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 74, "VP", DettaglioItem.AddRegionaleAPDichNonRimborsato);
                            // 75 passes N2 between VP amounts; its Coniuge counterpart at 275
                            // passes N2 as well.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 75, "N2", DettaglioItem.AddRegionaleAPDichCodiceRegione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 81, "VP", DettaglioItem.SaldoAddComunAPDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 82, "VP", DettaglioItem.SaldoAddComunAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 83, "VP", DettaglioItem.SaldoAddComunAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 84, "VP", DettaglioItem.SaldoAddComunAPDichNonRimborsato);
                            // 85 passes AN, as does its counterpart at 285, unlike the VP amounts
                            // around both of them.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 85, "AN", DettaglioItem.SaldoAddComunAPDichCodiceComune);

                            // 91 to 94 and 106 to 107 continue the Dich values. Their Coniuge
                            // counterparts are 291 to 294 and 306 to 307.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 91, "VP", DettaglioItem.CedolareDichiaranteImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 92, "VP", DettaglioItem.CedolareDichiaranteImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 93, "VP", DettaglioItem.CedolareSeccaDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 94, "VP", DettaglioItem.CedolareSeccaDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 106, "VP", DettaglioItem.ContribSolidDichiaranteImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 107, "VP", DettaglioItem.ContribSolidDichNonTrattenuto);
                            // Ids 111 to 133 pair with 311 to 333 in the Coniuge group. For
                            // example, PrimoAccontoIrpef at 121 matches PrimoAccontoIrpefConiuge
                            // at 321, and swMinorAccontoIrpefDichiarante at 123 matches
                            // swMinorAccontoIrpefConiuge at 323.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 111, "VP", DettaglioItem.AccontoTassSepDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 112, "VP", DettaglioItem.AccontoTassSeparataDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 121, "VP", DettaglioItem.PrimoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 122, "VP", DettaglioItem.SecondoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 123, "CB", DettaglioItem.swMinorAccontoIrpefDichiarante);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 124, "VP", DettaglioItem.AccontoAddizComDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 125, "AN", DettaglioItem.AccontoAddizComDichCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 126, "VP", DettaglioItem.CedolareSeccaPrimaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 127, "VP", DettaglioItem.CedolareSeccaSecondaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 128, "CB", DettaglioItem.swMinorAccontoCedolareDichiarante);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 131, "VP", DettaglioItem.AccontiSospesi);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 132, "VP", DettaglioItem.AccontoAddizionaleComunaleSospeso);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 133, "VP", DettaglioItem.CedolareSeccaAccontiSospesi);
                            // Two groups of three, 141 to 143 and 151 to 153, each pass an Erario,
                            // a Regione and a Comune value in that order.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 141, "VP", DettaglioItem.InteressiRateazioneErario);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 142, "VP", DettaglioItem.InteressiRateazioneRegione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 143, "VP", DettaglioItem.InteressiRateazioneComune);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 151, "VP", DettaglioItem.InteressiRettificaErario);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 152, "VP", DettaglioItem.InteressiRettificaRegione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 153, "VP", DettaglioItem.InteressiRettificaComune);

                            // Ids 161 to 167 skip 165, so no value is passed at 165.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 161, "VP", DettaglioItem.AssistenzaFiscaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 162, "VP", DettaglioItem.AssistenzaFiscaleSospesaRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 163, "VP", DettaglioItem.AssistenzaFiscaleSospesaComunale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 164, "VP", DettaglioItem.AssistenzaFiscaleSospesaTassazioneSep);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 166, "VP", DettaglioItem.AssistenzaFiscaleSospesaCedolareLocaz);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 167, "VP", DettaglioItem.AssistenzaFiscaleSospesaContribSolid);

                            // The Coniuge group starts at 261, 200 ids above its Dich counterpart
                            // at 61.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 261, "VP", DettaglioItem.SaldoIrpefAPConiugeImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 262, "VP", DettaglioItem.SaldoIrpefAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 263, "VP", DettaglioItem.SaldoIrpefAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 264, "VP", DettaglioItem.SaldoIrpefAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 271, "VP", DettaglioItem.AddRegionaleAPConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 272, "VP", DettaglioItem.AddRegionaleAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 273, "VP", DettaglioItem.AddRegionaleAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 274, "VP", DettaglioItem.AddRegionaleAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 275, "N2", DettaglioItem.AddRegionaleAPConiugeCodiceRegione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 281, "VP", DettaglioItem.SaldoAddComunAPConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 282, "VP", DettaglioItem.SaldoAddComunAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 283, "VP", DettaglioItem.SaldoAddComunAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 284, "VP", DettaglioItem.SaldoAddComunAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 285, "AN", DettaglioItem.SaldoAddComunAPConiugeCodiceComune);

                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 291, "VP", DettaglioItem.CedolareConiugeImpostaTrat);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 292, "VP", DettaglioItem.CedolareSeccaConiugeImpRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 293, "VP", DettaglioItem.CedolareSeccaConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 294, "VP", DettaglioItem.CedolareSeccaConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 306, "VP", DettaglioItem.ContribSolidConiugeImpTratt);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 307, "VP", DettaglioItem.ContribSolidConiugeNonTrattenuto);

                            // These are the counterparts of 111 to 133. Ids 313 to 320 and 329 to
                            // 330 are not passed, matching the gaps at 113 to 120 and 129 to 130.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 311, "VP", DettaglioItem.AccontoTassSepConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 312, "VP", DettaglioItem.AccontoTassSeparataConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 321, "VP", DettaglioItem.PrimoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 322, "VP", DettaglioItem.SecondoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 323, "CB", DettaglioItem.swMinorAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 324, "VP", DettaglioItem.AccontoAddizComConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 325, "AN", DettaglioItem.AccontoAddizComConiugeCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 326, "VP", DettaglioItem.CedolareSeccaPrimaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 327, "VP", DettaglioItem.CedolareSeccaSecondaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 328, "CB", DettaglioItem.swMinorAccontoCedolareConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 331, "VP", DettaglioItem.AccontiSospesiConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 332, "VP", DettaglioItem.AccontoAddizionaleComunaleSospesoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 333, "VP", DettaglioItem.CedolareSeccaAccontiSospesiConiuge);

                            // Six code and amount pairs follow. Code k sits at 341 + 2(k - 1) with
                            // format NP, and its amount sits one id later with VP. For k = 3 that
                            // gives CodiceOnere3 at 345 and ImportoOnere3 at 346.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 341, "NP", DettaglioItem.CodiceOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 342, "VP", DettaglioItem.ImportoOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 343, "NP", DettaglioItem.CodiceOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 344, "VP", DettaglioItem.ImportoOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 345, "NP", DettaglioItem.CodiceOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 346, "VP", DettaglioItem.ImportoOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 347, "NP", DettaglioItem.CodiceOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 348, "VP", DettaglioItem.ImportoOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 349, "NP", DettaglioItem.CodiceOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 350, "VP", DettaglioItem.ImportoOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 351, "NP", DettaglioItem.CodiceOnere6);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 352, "VP", DettaglioItem.ImportoOnere6);

                            // Ids 361 to 378 run without gaps. 375 and 376 use N3 and DA where the
                            // others use VP.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 361, "VP", DettaglioItem.ImpostaLorda);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 362, "VP", DettaglioItem.DetrazioniFamiliari);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 363, "VP", DettaglioItem.DetrazioniFamiglieNumerose);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 364, "VP", DettaglioItem.CreditoFamiglieNumerose);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 365, "VP", DettaglioItem.CreditoFamiglieNumeroseNonRiconosciuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 366, "VP", DettaglioItem.CreditoFamiglieNumeroseRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 367, "VP", DettaglioItem.DetrazioniLavoroDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 368, "VP", DettaglioItem.DetrazioniOneri);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 369, "VP", DettaglioItem.DetrazioniCanoniLocazione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 370, "VP", DettaglioItem.CreditoPerCanoni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 371, "VP", DettaglioItem.CreditoPerCanoniNonRiconosciuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 372, "VP", DettaglioItem.CreditoPerCanoniRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 373, "VP", DettaglioItem.TotaleDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 374, "VP", DettaglioItem.CreditoImpostaEstero);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 375, "N3", DettaglioItem.CodiceEstero);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 376, "DA", DettaglioItem.AnnoRedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 377, "VP", DettaglioItem.RedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 378, "VP", DettaglioItem.ImpostaEstero);

                            // There are two bonus blocks. CodiceBonus is at 391 with three amounts
                            // after it. CodiceBonusAltro is at 395 with two amounts and the tax
                            // code at 399, and id 398 is not passed.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 391, "N1", DettaglioItem.CodiceBonus);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 392, "VP", DettaglioItem.BonusErogato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 393, "VP", DettaglioItem.BonusNonErogato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 394, "VP", DettaglioItem.BonusRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 395, "N1", DettaglioItem.CodiceBonusAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 396, "VP", DettaglioItem.BonusErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 397, "VP", DettaglioItem.BonusNonErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 399, "CF", DettaglioItem.CodiceFiscaleBonusAltro);

                            // Ids 411 to 427 run without gaps. The three
                            // PrevidenzaCompCodiceFiscale values take 425, 426 and 427 in numeric
                            // order.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 411, "NP", DettaglioItem.PrevidenzaComplementare);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 412, "VP", DettaglioItem.ContibutiPrevCompEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 413, "VP", DettaglioItem.ContibutiPrevCompNonEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 414, "VP", DettaglioItem.TFRDestinatoAFondo);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 415, "DT", DettaglioItem.DataIscrizioneFondo);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 416, "VP", DettaglioItem.ContibutiPrevCompPrimaOccupazAnno);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 417, "VP", DettaglioItem.ContibutiPrevCompEccedenti);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 418, "VP", DettaglioItem.ContibutiPrevCompPrimaOccupazTotale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 419, "VP", DettaglioItem.Differenziale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 420, "NP", DettaglioItem.AnniResidui);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 421, "VP", DettaglioItem.PrevCompFamiliariACarico);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 422, "VP", DettaglioItem.PrevCompFamiliariACaricoDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 423, "VP", DettaglioItem.PrevCompFamiliariACaricoNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 424, "CF", DettaglioItem.CodiceFiscFamiliareACarico);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 425, "CF", DettaglioItem.PrevidenzaCompCodiceFiscale1);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 426, "CF", DettaglioItem.PrevidenzaCompCodiceFiscale2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 427, "CF", DettaglioItem.PrevidenzaCompCodiceFiscale3);

                            // Three deductible code and amount pairs sit at 432 to 437. Code k is
                            // at 430 + 2k and its amount at 431 + 2k, so CodiceOnereDeducibile2 is
                            // 434 and ImportoOnereDeducibile2 is 435.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 431, "VP", DettaglioItem.TotaleOneriEsclusiPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 432, "NP", DettaglioItem.CodiceOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 433, "VP", DettaglioItem.ImportoOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 434, "NP", DettaglioItem.CodiceOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 435, "VP", DettaglioItem.ImportoOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 436, "NP", DettaglioItem.CodiceOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 437, "VP", DettaglioItem.ImportoOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 438, "VP", DettaglioItem.OneriDeducibiliSommeRestituite);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 439, "VP", DettaglioItem.OneriDeducibiliResiduoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 440, "VP", DettaglioItem.TotaleOneriNoEsclusiPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 441, "NP", DettaglioItem.ContributiEntiAssistenzialiDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 442, "VP", DettaglioItem.ContributiEntiAssistenzialiNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 443, "CF", DettaglioItem.CodiceFiscaleEnti);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 444, "CB", DettaglioItem.AssicurazioniSanitarie);

                            // Ids 451 to 462 run without gaps; 460 uses N3 and the rest use VP.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 451, "VP", DettaglioItem.ContributoSolidarieta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 452, "VP", DettaglioItem.ContributoSolidarietaSospeso);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 453, "VP", DettaglioItem.ContrTrattPensRedditoNetto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 454, "VP", DettaglioItem.ContrTrattPensTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 455, "VP", DettaglioItem.ContrTrattPensFrontalieri);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 456, "VP", DettaglioItem.RedditiFrontalieriTD);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 457, "VP", DettaglioItem.CampioneLavoroDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 458, "VP", DettaglioItem.CampioneLavoroDipendenteTD);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 459, "VP", DettaglioItem.CampionePensione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 460, "N3", DettaglioItem.GiorniMarittimi);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 461, "VP", DettaglioItem.AltriRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 462, "VP", DettaglioItem.AbitazionePrincipale);

                            // After 462 the ids resume at 465, so 463 and 464 are not passed. The
                            // RedditiEsenti code and amount pairs sit at 466/467 and 468/469.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 465, "N3", DettaglioItem.PeriodoPensione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 466, "NP", DettaglioItem.RedditiEsentiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 467, "VP", DettaglioItem.RedditiEsenti);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 468, "NP", DettaglioItem.RedditiEsentiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 469, "VP", DettaglioItem.RedditiEsenti2);
                            // Ids 470 to 478 run without gaps. 476 is a CB flag and 477 an AN
                            // value among NP and VP values.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 470, "DA", DettaglioItem.AnnoBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 471, "NP", DettaglioItem.EccedenzaBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 472, "NP", DettaglioItem.RitenuteBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 473, "VP", DettaglioItem.IrpefPost2802AnnoPrec);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 474, "VP", DettaglioItem.IrpefPost2802);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 475, "VP", DettaglioItem.IrpefDaVersare);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 476, "CB", DettaglioItem.ApplicazioneMaggioreRitenuta);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 477, "AN", DettaglioItem.CasiParticolari);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 478, "VP", DettaglioItem.AltriDatiQuotaTFR);

                            // Ids 481 to 488 run in order. The next numeric id is 490, with the
                            // pair A89 and B89 sitting where 489 would fall in the sequence.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 481, "VP", DettaglioItem.TitoloImpostaTotaleRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 482, "VP", DettaglioItem.TitoloImpostaTotaleRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 483, "VP", DettaglioItem.TitoloImpostaTotaleIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 484, "NP", DettaglioItem.TitoloImpostaCausale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 485, "VP", DettaglioItem.TitoloImpostaRedditiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 486, "AN", DettaglioItem.TitoloImpostaTitolo);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 487, "VP", DettaglioItem.TitoloImpostaRitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 488, "VP", DettaglioItem.TitoloImpostaRitenuteSospeseAltro);
                            // Textual field ids such as "A89" and "B89" are used where two values
                            // share one field position. Each value keeps bridator own format code.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A89", "VP", DettaglioItem.TitoloImpostaAnniPartecipazione);
                            // B89 completes the pair started by A89, and both parts pass VP.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B89", "VP", DettaglioItem.TitoloImpostaMesiPartecipazione);
                            // Numeric ids resume at 490 after the A89/B89 pair, and 490 passes PC.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 490, "PC", DettaglioItem.TitoloImpostaAliquota);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 491, "VP", DettaglioItem.TitoloImpostaAnticReintegrate);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 492, "CF", DettaglioItem.TitoloImpostaCodiceFiscale);

                            // Ids 496 to 501 hold the LSU values. The LSU…Altro values further
                            // down follow the same order 65 ids higher, at 561 to 566.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 496, "VP", DettaglioItem.LSUQuotaEsente);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 497, "VP", DettaglioItem.LSUQuotaImponibile);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 498, "VP", DettaglioItem.LSURitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 499, "VP", DettaglioItem.LSUAddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 500, "VP", DettaglioItem.LSUIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 501, "VP", DettaglioItem.LSUAddizionaleRegionaleSospesa);

                            // Ids 511 to 522 run without gaps, and 515 is the only DA value among
                            // them.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 511, "VP", DettaglioItem.TassSeparataCompensiDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 512, "VP", DettaglioItem.TassSeparataCompensiNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 513, "VP", DettaglioItem.TassSeparataRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 514, "VP", DettaglioItem.TassSeparataRitenuteSospese);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 515, "DA", DettaglioItem.TassSeparataAnnoSuccessione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 516, "VP", DettaglioItem.TassSeparataCompensiAltroDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 517, "VP", DettaglioItem.TassSeparataCompensiAltroNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 518, "VP", DettaglioItem.TassSeparataRitentuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 519, "VP", DettaglioItem.TassSeparataRitentuteAltroSospese);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 520, "VP", DettaglioItem.TassSeparataDetrazioniAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 521, "VP", DettaglioItem.TassSeparataPeriodoImpostaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 522, "VP", DettaglioItem.TassSeparataCodiceFiscaleAltro);

                            // Ids 531 to 550 run without gaps. RedditoCompresoPunto1 to 5 take 531
                            // to 535, and RedditoConguagliato to RedditoConguagliato5 take 538 to
                            // 542, in numeric order.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 531, "VP", DettaglioItem.RedditoCompresoPunto1);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 532, "VP", DettaglioItem.RedditoCompresoPunto2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 533, "VP", DettaglioItem.RedditoCompresoPunto3);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 534, "VP", DettaglioItem.RedditoCompresoPunto4);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 535, "VP", DettaglioItem.RedditoCompresoPunto5);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 536, "CF", DettaglioItem.CodiceFiscaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 537, "N1", DettaglioItem.TipoPassaggio);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 538, "VP", DettaglioItem.RedditoConguagliato);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 539, "VP", DettaglioItem.RedditoConguagliato2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 540, "VP", DettaglioItem.RedditoConguagliato3);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 541, "VP", DettaglioItem.RedditoConguagliato4);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 542, "VP", DettaglioItem.RedditoConguagliato5);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 543, "VP", DettaglioItem.RitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 544, "VP", DettaglioItem.AddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 545, "VP", DettaglioItem.AddizionaleComunaleAccontoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 546, "VP", DettaglioItem.AddizionaleComunaleSaldoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 547, "VP", DettaglioItem.RitenuteSospeseAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 548, "VP", DettaglioItem.AddizionaleRegionaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 549, "VP", DettaglioItem.AddizionaleComunaleAccontoSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 550, "VP", DettaglioItem.AddizionaleComunaleSospesaAltro);

                            // Ids 551 to 554 are followed by a jump to 561, so 555 to 560 are not
                            // passed. The LSU…Altro values at 561 to 566 follow the order of 496
                            // to 501.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 551, "VP", DettaglioItem.RedditiEsentiCodice1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 552, "VP", DettaglioItem.RedditiEsentiAmmontare1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 553, "VP", DettaglioItem.RedditiEsentiCodice2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 554, "VP", DettaglioItem.RedditiEsentiAmmontare2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 561, "VP", DettaglioItem.LSUQuotaEsenteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 562, "VP", DettaglioItem.LSUQuotaImponibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 563, "VP", DettaglioItem.LSURitenuteIrpefAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 564, "VP", DettaglioItem.LSUAddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 565, "VP", DettaglioItem.LSUIrpefSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 566, "VP", DettaglioItem.LSUAddizionaleRegionaleSospesaAltro);

                            // The Premi values come in blocks of six. The first block is 571 to
                            // 576, and the same properties with suffix 2 sit six ids higher at 577
                            // to 582; for example, ImpostaSostitutiva is at 574 and
                            // ImpostaSostitutiva2 at 580. The Altro block repeats the order at 586
                            // to 591, fifteen ids above the first.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 571, "N1", DettaglioItem.PremiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 572, "VP", DettaglioItem.PremiAssoggettati);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 573, "VP", DettaglioItem.PremiBenefit);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 574, "VP", DettaglioItem.ImpostaSostitutiva);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 575, "VP", DettaglioItem.ImpostaSostitutivaSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 576, "VP", DettaglioItem.PremiTassazioneOrdinaria);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 577, "N1", DettaglioItem.PremiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 578, "VP", DettaglioItem.PremiAssoggettati2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 579, "VP", DettaglioItem.PremiBenefit2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 580, "VP", DettaglioItem.ImpostaSostitutiva2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 581, "VP", DettaglioItem.ImpostaSostitutivaSospesa2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 582, "VP", DettaglioItem.PremiTassazioneOrdinaria2);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 583, "VP", DettaglioItem.DaSostitutivaAOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 584, "VP", DettaglioItem.DaOrdinariaASostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 585, "CF", DettaglioItem.PremiCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 586, "N1", DettaglioItem.PremiCodiceAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 587, "VP", DettaglioItem.PremiAssoggettatiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 588, "VP", DettaglioItem.PremiBenefitAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 589, "VP", DettaglioItem.ImpostaSostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 590, "VP", DettaglioItem.ImpostaSostitutivaSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 591, "VP", DettaglioItem.PremiTassazioneOrdinariaAltro);

                            // These are the last DB fields in frame 1 before the family slots; the
                            // next calls switch the frame argument to 601.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 601, "CF", DettaglioItem.OperazioniStraordinarieCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 602, "CB", DettaglioItem.OperazioniStraordinarieVedereIstruzioni);

                            // Frame 601 holds the spouse in fields 1, 4 and 5. Field 1 has no
                            // condition here, so the flag is passed whatever its value.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 601, 1, "CB", DettaglioItem.FamiliariswConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 601, 4, "CF", DettaglioItem.FamiliariConiugeCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 601, 5, "N2", DettaglioItem.FamiliariConiugeMesiCarico);

                            // Field 1 of frame 602 is passed only when one of the two flags is
                            // true, and null counts as false through GetValueOrDefault. The
                            // disability flag wins: both flags true gives "D", and only
                            // swPrimoFiglio true gives "F". With both false or null, field 1 is
                            // not passed at all.
                            if (DettaglioItem.FamiliariswPrimoFiglio.GetValueOrDefault() || DettaglioItem.FamiliariswPrimoFiglioDisabile.GetValueOrDefault())
                            {
                                string x = DettaglioItem.FamiliariswPrimoFiglioDisabile.GetValueOrDefault() ? "D" : "F";
                                infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 602, 1, "AN", x);
                            }
                            // Fields 4 to 8 of frame 602 are passed whatever the flags are, so the
                            // first child's tax code and months reach infofloppy even when field 1
                            // was not passed.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 602, 4, "CF", DettaglioItem.FamiliariPrimoFiglioCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 602, 5, "N2", DettaglioItem.FamiliariPrimoFiglioMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 602, 6, "N2", DettaglioItem.FamiliariPrimoFiglioswMinore3anni);
                            // A07 sits where field 7 would fall between 6 and 8 and passes PC. The
                            // same id is used in frame 603 and in frames 604 to 609.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 602, "A07", "PC", DettaglioItem.FamiliariPrimoFiglioPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 602, 8, "CB", DettaglioItem.FamiliariPrimoFiglioPercDetraAlternativa);

                            // Frame 603 holds the first other family member, and field 1 is passed
                            // if any of the three flags is true. The later assignment wins: "F" by
                            // default, "A" if swAltroFamiliare, then "D" if swDisabile. Example:
                            // swFiglio and swAltroFamiliare true gives "A", and all three true
                            // gives "D".
                            if (DettaglioItem.FamiliariAltroswFiglio.GetValueOrDefault() == true || DettaglioItem.FamiliariAltroswAltroFamiliare.GetValueOrDefault() == true || DettaglioItem.FamiliariAltroswDisabile.GetValueOrDefault() == true)
                            {
                                string x = "F";
                                if (DettaglioItem.FamiliariAltroswAltroFamiliare.GetValueOrDefault()) { x = "A"; }
                                if (DettaglioItem.FamiliariAltroswDisabile.GetValueOrDefault()) { x = "D"; }
                                infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 603, 1, "AN", x);
                            }
                            // As in frame 602, fields 4 to 8 are passed without any condition.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 603, 4, "CF", DettaglioItem.FamiliariAltroCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 603, 5, "N2", DettaglioItem.FamiliariAltroMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 603, 6, "N2", DettaglioItem.FamiliariAltroswMinore3Anni);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 603, "A07", "PC", DettaglioItem.FamiliariAltroPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 603, 8, "CB", DettaglioItem.FamiliariAltroPercDetraAlternativa);

                            // Slots 604 to 609 are read by reflection from properties with the
                            // suffix 4 to 9, so each property name built here must exist on the
                            // entity. If one is missing, GetProperty returns null and the call
                            // throws. A property whose type differs from the cast becomes null
                            // through "as", so bridator field is passed as null without any error.
                            for (int i = 4; i < 10; i++)
                            {
                                // Reads the three flags of member i by name. The ||
                                // short-circuits, so later properties are read only when earlier
                                // ones are not true. A property holding null or false counts as
                                // not set, and when none is set, field 1 of frame 600 + i is not
                                // passed.
                                if (DettaglioItem.GetType().GetProperty($"FamiliariAltroswFiglio{i}").GetValue(DettaglioItem) as bool? == true ||
                                    DettaglioItem.GetType().GetProperty($"FamiliariAltroswAltroFamiliare{i}").GetValue(DettaglioItem) as bool? == true ||
                                    DettaglioItem.GetType().GetProperty($"FamiliariAltroswDisabile{i}").GetValue(DettaglioItem) as bool? == true)
                                {
                                    // Uses the same precedence as frame 603: "F", replaced by "A"
                                    // for AltroFamiliare, then by "D" for Disabile, with each flag
                                    // read again by reflection. Example for i = 5:
                                    // FamiliariAltroswAltroFamiliare5 true and
                                    // FamiliariAltroswDisabile5 null gives "A".
                                    string x = "F";
                                    if (DettaglioItem.GetType().GetProperty($"FamiliariAltroswAltroFamiliare{i}").GetValue(DettaglioItem) as bool? == true)
                                    {
                                        x = "A";
                                    }
                                    if (DettaglioItem.GetType().GetProperty($"FamiliariAltroswDisabile{i}").GetValue(DettaglioItem) as bool? == true)
                                    {
                                        x = "D";
                                    }
                                    // Frame number 600 + i places member i in bridator slot. For
                                    // example, i = 4 goes to frame 604.
                                    infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 600 + i, 1, "AN", x);
                                }
                                // Fields 4 to 8 of each slot are passed for every i from 4 to 9,
                                // so all six slots reach infofloppy, with null where the entity
                                // holds none. Example: i = 9 reads FamiliariAltroCodiceFiscale9
                                // into frame 609, field 4.
                                infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 600 + i, 4, "CF", DettaglioItem.GetType().GetProperty($"FamiliariAltroCodiceFiscale{i}").GetValue(DettaglioItem) as string);
                                infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 600 + i, 5, "N2", DettaglioItem.GetType().GetProperty($"FamiliariAltroMesiCarico{i}").GetValue(DettaglioItem) as int?);
                                infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 600 + i, 6, "N2", DettaglioItem.GetType().GetProperty($"FamiliariAltroswMinore3Anni{i}").GetValue(DettaglioItem) as int?);
                                // PercDetrazione{i} is cast to decimal? and passed with PC under
                                // id A07, the same id and format as the fixed slots 602 and 603.
                                infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 600 + i, "A07", "PC", DettaglioItem.GetType().GetProperty($"FamiliariAltroPercDetrazione{i}").GetValue(DettaglioItem) as decimal?);
                                // PercDetraAlternativa{i} is cast to bool? and passed with CB at
                                // field 8, as in frames 602 and 603.
                                infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 600 + i, 8, "CB", DettaglioItem.GetType().GetProperty($"FamiliariAltroPercDetraAlternativa{i}").GetValue(DettaglioItem) as bool?);
                            }

                            // The large-family percentage uses frame 610, bridator own slot after the
                            // last family member slot at 609.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, 610, 1, "PC", DettaglioItem.FamiiliariPercentualeFamiglieNumerose);

                            // The calls return to frame 1 of the DB section. Ids 701 to 706 hold
                            // the RimborsiBeni values: three NP codes, an amount, a tax code and a
                            // CB flag.
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 701, "NP", (DettaglioItem.RimborsiBeniAnno));
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 702, "NP", (DettaglioItem.RimborsiBeniCodiceDetraibile));
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 703, "NP", (DettaglioItem.RimborsiBeniCodiceDeducibile));
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 704, "VP", (DettaglioItem.RimborsiBeniImporto));
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 705, "CF", (DettaglioItem.RimborsiBeniCodiceFiscale));
                            infofloppy("DB", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 706, "CB", (DettaglioItem.RimborsiBeniswDipendente));

                            // From here on, fields belong to the "DC" section. Field ids restart
                            // at 1, so an id is unique only within bridator section.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 1, "N10", (DettaglioItem.DatiPrevidenzialiMatricolaAzienda));
                            // DC ids 1 to 7 precede the first month string. Field 8 is passed only
                            // under the condition computed below.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 2, "CB", (DettaglioItem.DatiPrevidenzialiswINPS));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 3, "CB", (DettaglioItem.DatiPrevidenzialiswAltroEnte));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 4, "VP", (DettaglioItem.DatiPrevidenzialiImponibilePrevidenziale));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 5, "VP", (DettaglioItem.DatiPrevidenzialiImponibileIVS));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 6, "VP", (DettaglioItem.DatiPrevidenzialiContributiTrattenuti));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 7, "CB", (DettaglioItem.DatiPrevidenzialiswTuttiMesiEMENS));
                            // add records whether any of the twelve month properties holds a value
                            // at all, true or false. The string records which of them are true.
                            bool add = false;
                            System.Text.StringBuilder sb = new System.Text.StringBuilder();
                            // n runs from 1 to 12, and {n:00} pads it to two digits, so the names
                            // read are DatiPrevidenzialiswUniemens01 to
                            // DatiPrevidenzialiswUniemens12. Each month appends one character,
                            // giving a string of exactly 12 in month order.
                            for (int n = 1; n < 13; n++)
                            {
                                bool? x = DettaglioItem.GetType().GetProperty($"DatiPrevidenzialiswUniemens{n:00}").GetValue(DettaglioItem) as bool?;
                                // HasValue, not the value, sets add. A month stored as false still
                                // causes the string to be passed.
                                if (x.HasValue) { add = true; }
                                // Null and false both append "0". Example: only months 01 and 03
                                // true, the others null, gives "101000000000".
                                if (x.GetValueOrDefault()) { sb.Append("1"); } else { sb.Append("0"); }
                            }
                            // Field 8 is passed with format CB12 only if at least one month has a
                            // value. With all twelve null, the string would be "000000000000" and
                            // nothing is passed; with all twelve false, that same string is
                            // passed.
                            if (add) { infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 8, "CB12", sb.ToString()); }
                            // Fields 9 to 17 follow the first month string, and 17 is the only DA
                            // value in the DC section.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 9, "CF", (DettaglioItem.INPDAPCodiceFiscaleAmministrazione));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 10, "AN", (DettaglioItem.INPDAPCodiceIdentificativo));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 11, "AN", (DettaglioItem.INPDAPCodiceIdentificativoMEF));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 12, "NP", (DettaglioItem.INPDAPCassaPensionistica));
                            // A13 sits where 13 would fall between 12 and 14; the DC section has
                            // no numeric field 13 in these calls.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A13", "NP", (DettaglioItem.INPDAPCassaPrevidenziale));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 14, "NP", (DettaglioItem.INPDAPCassaCredito));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 15, "NP", (DettaglioItem.INPDAPCassaENPDEP));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 16, "NP", (DettaglioItem.INPDAPCassaENAM));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 17, "DA", (DettaglioItem.INPDAPAnnoRiferimento));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 18, "VP", (DettaglioItem.INPDAPImponibilePensionistico));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 19, "VP", (DettaglioItem.INPDAPContributiPensionistici));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 20, "VP", (DettaglioItem.INPDAPContributiPensionisticiTrattenuti));

                            // Ids 18 to 34 run without gaps, all with VP.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 21, "VP", (DettaglioItem.INPDAPImponibiliiTFS));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 22, "VP", (DettaglioItem.INPDAPContributiTFS));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 23, "VP", (DettaglioItem.INPDAPContributiTFSTrattenuti));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 24, "VP", (DettaglioItem.INPDAPImponibileTFR));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 25, "VP", (DettaglioItem.INPDAPContributiTFR));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 26, "VP", (DettaglioItem.INPDAPImponibileCassaCredito));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 27, "VP", (DettaglioItem.INPDAPContributiCassaCredito));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 28, "VP", (DettaglioItem.INPDAPContributiCassaCreditoTrattenuti));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 29, "VP", (DettaglioItem.INPDAPImponibileENPDEP));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 30, "VP", (DettaglioItem.INPDAPContributiENPDEP));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 31, "VP", (DettaglioItem.INPDAPContributiENPDEPTrattenuti));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 32, "VP", (DettaglioItem.INPDAPImponibileENAM));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 33, "VP", (DettaglioItem.INPDAPContributiENAM));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 34, "VP", (DettaglioItem.INPDAPContributiENAMTrattenuti));
                            // A fresh StringBuilder and a reset flag are needed before each month
                            // loop. Reusing the previous ones would append a second set of twelve
                            // characters, giving 24, and would carry add over from the
                            // DatiPrevidenziali months.
                            sb = new System.Text.StringBuilder();
                            add = false;
                            for (int n = 1; n < 13; n++)
                            {
                                // Reads INPDAPUniemens01 to INPDAPUniemens12 and builds the string
                                // the same way as the first month string.
                                bool? x = DettaglioItem.GetType().GetProperty($"INPDAPUniemens{n:00}").GetValue(DettaglioItem) as bool?;
                                if (x.HasValue) { add = true; }
                                if (x.GetValueOrDefault()) { sb.Append("1"); } else { sb.Append("0"); }
                            }
                            // Field 35, INPDAPUniemensTutti, is passed only if some INPDAPUniemens
                            // month holds a value.
                            if (add)
                                infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 35, "CB", DettaglioItem.INPDAPUniemensTutti);
                            // Field 36 takes the 12-character INPDAP month string with format
                            // CB12, and it is passed even as all zeros when no month has a value.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 36, "CB12", (sb.ToString()));

                            // Field 37 comes between the second and third month strings, so the
                            // calls here keep the id order 35, 36, 37, 38.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 37, "CF", (DettaglioItem.INPDAPCodiceFiscaleSoggetto));
                            // The third month string is read from INPDAPPeriodoDenuncia01 to
                            // INPDAPPeriodoDenuncia12 and is reset as before, so it holds only
                            // these twelve months.
                            sb = new System.Text.StringBuilder();
                            add = false;
                            for (int n = 1; n < 13; n++)
                            {
                                bool? x = DettaglioItem.GetType().GetProperty($"INPDAPPeriodoDenuncia{n:00}").GetValue(DettaglioItem) as bool?;
                                if (x.HasValue) { add = true; }
                                if (x.GetValueOrDefault()) { sb.Append("1"); } else { sb.Append("0"); }
                            }
                            // Field 38 receives this string with CB12 on every row, including
                            // "000000000000" when no month is true.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 38, "CB12", (sb.ToString()));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 39, "CF", (DettaglioItem.INPDAPCodiceFiscaleConguaglio));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 40, "VP", (DettaglioItem.INPDAPImponibileConguaglio));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 41, "VP", (DettaglioItem.DatiPrevidCollaboratoriCompensi));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 42, "VP", (DettaglioItem.DatiPrevidCollaboratoriContributiDovuti));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 43, "VP", (DettaglioItem.DatiPrevidCollaboratoriContributiTratten));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 44, "VP", (DettaglioItem.DatiPrevidCollaboratoriContributiVersati));
                            // Field 45 is a CB flag followed by the collaborators' month string at
                            // 46. The same layout of a CB flag before a CB12 month string appears
                            // at 7/8 and 35/36.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 45, "CB", (DettaglioItem.DatiPrevidCollaboratoriswMesiTuttiEmens));
                            // The fourth month string is read from DatiPrevidenzialiswMesiCollab01
                            // to DatiPrevidenzialiswMesiCollab12, again starting empty with add
                            // false.
                            sb = new System.Text.StringBuilder();
                            add = false;
                            for (int n = 1; n < 13; n++)
                            {
                                bool? x = DettaglioItem.GetType().GetProperty($"DatiPrevidenzialiswMesiCollab{n:00}").GetValue(DettaglioItem) as bool?;
                                if (x.HasValue) { add = true; }
                                if (x.GetValueOrDefault()) { sb.Append("1"); } else { sb.Append("0"); }
                            }
                            // Field 46 follows the rule of field 8: it is passed only if at least
                            // one of the twelve months holds a value.
                            if (add) { infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 46, "CB12", (sb.ToString())); }
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 47, "AN", (DettaglioItem.DatiPrevidenzialiTipoParasubordinato));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 48, "CF", (DettaglioItem.DatiPrevidenzialiCodiceFiscalePPAA));
                            // Ids resume at 49 and run through 59, with 51 not passed. 49 uses CN,
                            // and 54 to 57 and 59 use VN, where the earlier DC tax codes and
                            // amounts use CF and VP.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 49, "CN", (DettaglioItem.AltriEntiCodiceFiscale));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 50, "AN", (DettaglioItem.AltriEntiDenominazione));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 52, "AN", (DettaglioItem.AltriEntiCodiceAzienda));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 53, "AN", (DettaglioItem.AltriEntiCategoria));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 54, "VN", (DettaglioItem.AltriEntiImponibile));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 55, "VN", (DettaglioItem.AltriEntiContributiDovuti));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 56, "VN", (DettaglioItem.AltriEntiContributiTrattenuti));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 57, "VN", (DettaglioItem.AltriEntiContributiVersati));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 58, "CB", (DettaglioItem.AltriEntiswAltriContributi));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 59, "VN", (DettaglioItem.AltriEntiImportoAltriContributi));

                            // After 59 the ids jump to 71 for the six INAIL values, so 60 to 70
                            // are not passed. 72 uses N11, and the dates at 73 and 74 use D4
                            // rather than the DT format of the DB section.
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 71, "AN", (DettaglioItem.INAILQualifica));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 72, "N11", (DettaglioItem.INAILPAT));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 73, "D4", (DettaglioItem.INAILDataInizio));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 74, "D4", (DettaglioItem.INAILDataIFine));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 75, "AN", (DettaglioItem.INAILCodiceComune));
                            infofloppy("DC", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 76, "CB", (DettaglioItem.INAILPersonaleViaggiante));

                            // DF section fields sit in frame 1 with ids from 801. Unlike the DC
                            // section, DF ids do not restart at 1.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 801, "VP", (DettaglioItem.TFRSommeAnno));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 802, "VP", (DettaglioItem.TFRAccontiAnno));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 803, "VP", (DettaglioItem.TFRDetrazioniAnno));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 804, "VP", (DettaglioItem.TFRRitenuteAnno));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 805, "VP", (DettaglioItem.TFRRitenuteSospeseAnno));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 806, "VP", (DettaglioItem.TFRRitenuteAnniPrecedenti));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 807, "VP", (DettaglioItem.TFRRitenuteAnniPrecedentiSospese));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 808, "PC", (DettaglioItem.TFRQuoteSpettanti2122));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 809, "VP", (DettaglioItem.TFRAccantonamentoAl2000));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 810, "VP", (DettaglioItem.TFRAccantonamentoDal2001));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 811, "VP", (DettaglioItem.TFRVersatoAlFondoAl2000));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 812, "VP", (DettaglioItem.TFRVersatoAlFondoDal2001));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 813, "VP", (DettaglioItem.TFRVersatoAlFondoDal2007));
                            // 814 and 815 pass DT, while the AnnoUltimaErogazione values later in
                            // this section pass DA.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 814, "DT", (DettaglioItem.TFRDataInizioRapportoLavoro));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 815, "DT", (DettaglioItem.TFRDataCessazioneRapportoLavoro));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 816, "VP", (DettaglioItem.TFRQuotaEccedente));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 817, "NP", (DettaglioItem.TFRGiorniSospensione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 818, "CB", (DettaglioItem.TFRswTempoDeterminato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 819, "CF", (DettaglioItem.TFRCodiceFiscaleOperazioniStraordinarie));
                            // The pairs A20/B20, A21/B21 and A22/B22 sit where 820, 821 and 822
                            // would fall between 819 and 823. In each pair the A part passes NP
                            // and the B part passes N2.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A20", "NP", (DettaglioItem.TFRAnniCommisurazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B20", "N2", (DettaglioItem.TFRMesiCommisurazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A21", "NP", (DettaglioItem.TFRAnnoConvenzionale));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B21", "N2", (DettaglioItem.TFRMesiConvenzionale));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A22", "NP", (DettaglioItem.TFRAnniPartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B22", "N2", (DettaglioItem.TFRMesiPartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 823, "PC", (DettaglioItem.TFRPercentualePartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 824, "VP", (DettaglioItem.TFRIndennitaEquipollenteErogata));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 825, "AN", (DettaglioItem.TFRTitoloIndennitaEquipollenteErogata));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 826, "NP", (DettaglioItem.TFRIndennitaEquipollenteRata));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 827, "NP", (DettaglioItem.TFRIndennitaEquipollenteTipoRata));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 828, "VP", (DettaglioItem.TFRIndennitaEquipollenteAnniPrecedenti));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 829, "DA", (DettaglioItem.TFRIndennitaEquipollAnnoUltimaErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 830, "VP", (DettaglioItem.TFRAltreIndennitaErogate));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 831, "AN", (DettaglioItem.TFRAltreIndennitaErogateTitolo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 832, "VP", (DettaglioItem.TFRAltreIndennitaErogateAnniPrecedenti));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 833, "DA", (DettaglioItem.TFRAltreIndennitaAnnoUltimaErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 834, "CF", (DettaglioItem.TFRAltreIndennitaCodFiscaleSostituto));
                            // A35 to B37 are the same kind of pairs for the TFR2000 values,
                            // sitting where 835 to 837 would fall before 838.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A35", "NP", (DettaglioItem.TFR2000IndEquipAnniCommisurazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B35", "N2", (DettaglioItem.TFR2000IndEquipMesiCommisurazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A36", "NP", (DettaglioItem.TFR2000IndEquipAnniConvenzionali));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B36", "N2", (DettaglioItem.TFR2000IndEquipMesiConvenzionali));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A37", "NP", (DettaglioItem.TFR2000IndEquipAnniPartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B37", "N2", (DettaglioItem.TFR2000IndEquipMesiiPartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 838, "PC", (DettaglioItem.TFR2000IndEquipPercentualePartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 839, "VP", (DettaglioItem.TFR2000IndEquipAmmontareMaturato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 840, "VP", (DettaglioItem.TFR2000IndEquipAmmontareErogato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 841, "AN", (DettaglioItem.TFR2000IndEquipAmmontareErogatoTitolo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 842, "NP", (DettaglioItem.TFR2000IndEquipRata));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 843, "NP", (DettaglioItem.TFR2000IndEquipTipoRata));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 844, "VP", (DettaglioItem.TFR2000IndEquipAmmontareErogatoAnniPrec));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 845, "DA", (DettaglioItem.TFR2000IndEquipAnnoUltimaErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 846, "VP", (DettaglioItem.TFR2000IndEquipAmmontareDestinatoAFondo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 847, "PC", (DettaglioItem.TFR2000IndEquiPercentualeDestinatoAFondo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 848, "VP", (DettaglioItem.TFR2000IndEquipRiduzioniFondo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 849, "VP", (DettaglioItem.TFR2000AltreIndenAmmontareErogato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 850, "AN", (DettaglioItem.TFR2000AltreIndenAmmontareErogatoTitolo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 851, "VP", (DettaglioItem.TFR2000AltreIndenAmmontErogatoAnniPrec));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 852, "DA", (DettaglioItem.TFR2000AltreIndenAnnoUltimaErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 853, "CF", (DettaglioItem.TFR2000AltreIndenCodFiscSostituto));
                            // 854 to 856 separate the TFR2000 and TFR2001 blocks. Parts of the
                            // TFR2001 block sit 22 ids above their TFR2000 counterparts:
                            // TFR2000IndEquipPercentualePartTime is 838 and
                            // TFR2001IndEquipPercentualePartTime is 860, and the TipoRata values
                            // are 843 and 865.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 854, "CB", (DettaglioItem.TFR2001DatoreLavoro));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 855, "CB", (DettaglioItem.TFR2001FondoTesoreria));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 856, "CF", (DettaglioItem.TFR2001CFDatoreLavoro));
                            // A57 to B59 mirror A35 to B37 22 ids higher, sitting where 857 to 859
                            // would fall.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A57", "NP", (DettaglioItem.TFR2001IndEquipAnniCommisurazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B57", "N2", (DettaglioItem.TFR2001IndEquipMesiCommisurazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A58", "NP", (DettaglioItem.TFR2001IndEquipAnniConvenzionali));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B58", "N2", (DettaglioItem.TFR2001IndEquipMesiiConvenzionali));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A59", "NP", (DettaglioItem.TFR2001IndEquipAnniPartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B59", "N2", (DettaglioItem.TFR2001IndEquipMesiPartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 860, "PC", (DettaglioItem.TFR2001IndEquipPercentualePartTime));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 861, "VP", (DettaglioItem.TFR2001IndEquipImportoMaturato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 862, "VP", (DettaglioItem.TFR2001IndEquipAmmontareErogato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 863, "AN", (DettaglioItem.TFR2001IndEquipAmmontareErogatoTitolo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 864, "NP", (DettaglioItem.TFR2001IndEquipAmmontareErogRata));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 865, "NP", (DettaglioItem.TFR2001IndEquipAmmontareErogTipoRata));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 866, "VP", (DettaglioItem.TFR2001IndEquipAmmontErogatoAnniPrec));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 867, "DA", (DettaglioItem.TFR2001IndEquipAnnoUltimaErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 868, "VP", (DettaglioItem.TFR2001IndEquipAmmontareDestinatoFondo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 869, "VP", (DettaglioItem.TFR2001AltreIndenAmmontareErogato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 870, "AN", (DettaglioItem.TFR2001AltreIndenAmmontareErogatoTitoli));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 871, "VP", (DettaglioItem.TFR2001AltreIndenAmmontarErogatoAnniPrec));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 872, "DA", (DettaglioItem.TFR2001AltreIndenAnnoUltimaErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 873, "CF", (DettaglioItem.TFR2001IncentivoEsodoCodFiscSostituto));
                            // 874 to 891 hold the FormaCapitale values. The 2001 group repeats the
                            // first one 8 ids higher: A75/B75 pairs with A83/B83, and 876 to 879
                            // pair with 884 to 887.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 874, "N1", (DettaglioItem.FormaCapitaleNaturaIscritto));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A75", "NP", (DettaglioItem.FormaCapitaleAnniContribuzione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B75", "N2", (DettaglioItem.FormaCapitaleMesiContribuzione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 876, "VP", (DettaglioItem.FormaCapitaleAmmontareErogato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 877, "AN", (DettaglioItem.FormaCapitaleAmmontareErogatoTitolo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 878, "VP", (DettaglioItem.FormaCapitaleAmmontareErogatoAnniPrec));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 879, "DA", (DettaglioItem.FormaCapitaleAnnoUltimaErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 880, "CF", (DettaglioItem.FormaCapitaleCodiceFiscaleSostituto));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 881, "NP", (DettaglioItem.FormaCapitaleCasella478));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 882, "NP", (DettaglioItem.FormaCapitaleTFRDestinatoFondo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A83", "NP", (DettaglioItem.FormaCapitale2001AnniContribuzione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B83", "N2", (DettaglioItem.FormaCapitale2001MesiContribuzione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 884, "VP", (DettaglioItem.FormaCapitale2001AmmontareErogato));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 885, "AN", (DettaglioItem.FormaCapitale2001AmmontareErogatoTitolo));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 886, "VP", (DettaglioItem.FormaCapitale2001AmmontErogatoAnniPrec));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 887, "DA", (DettaglioItem.FormaCapitale2001AnnoUltimaErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 888, "VP", (DettaglioItem.FormaCapitale2001RedditiGiaAssoggettati));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 889, "CB", (DettaglioItem.FormaCapitale2001VecchiIscritti));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 890, "VP", (DettaglioItem.FormaCapitaleRetribuzioneBiennio));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 891, "PC", (DettaglioItem.FormaCapitaleAliquota));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 892, "VP", (DettaglioItem.TFRRapportiCessatiErogazione));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 893, "VP", (DettaglioItem.TFRRapportiCessatiTotaleImponibile));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 894, "VP", (DettaglioItem.TFRDatiRiepilogativiRedditoRiferimento));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 895, "CB", (DettaglioItem.TFRDatiRiepilogativiVedereIstruzioni));
                            // A96/B96 and A97/B97 sit where 896 and 897 would fall. Each pairs a
                            // PC value in the A part with an AN value in the B part.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A96", "PC", (DettaglioItem.TFRDatiRiepilogativiAliquota1));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B96", "AN", (DettaglioItem.TFRDatiRiepilogativiClausola1));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "A97", "PC", (DettaglioItem.TFRDatiRiepilogativiAliquota2));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, "B97", "AN", (DettaglioItem.TFRDatiRiepilogativiClausola2));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 898, "VP", (DettaglioItem.TFRDatiRiepilogativiRiduzioni));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 899, "VP", (DettaglioItem.TFRDatiRiepilogativiTotaleImponibile));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 900, "VP", (DettaglioItem.TFRDatiRiepilogativiImpostaComplessiva));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 901, "VP", (DettaglioItem.TFRDatiRiepilogativiDetrazioniImposta));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 902, "VP", (DettaglioItem.TFRDatiRiepilogativiDetrazioni200308));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 903, "VP", (DettaglioItem.TFRDatiRiepilogativiRitenuteAnniPrec));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 904, "VP", (DettaglioItem.TFRDatiRiepilogativiRitenAnniPrecSospese));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 905, "VP", (DettaglioItem.TFRDatiRiepilogativiRitenute));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 906, "VP", (DettaglioItem.TFRDatiRiepilogativiRitenuteSospese));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 907, "VP", (DettaglioItem.TFRDatiRiepilogativiImportoTassOrdinaria));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 908, "VP", (DettaglioItem.TFRDatiRiepilogativiTassOrdAnniPrec));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 909, "VP", (DettaglioItem.TFRDatiRiepilogativiCompensaz332003));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 910, "VP", (DettaglioItem.TFRDatiRiepilogativiCompensazPost2007));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 911, "VP", (DettaglioItem.TFRDatiRiepilogativiRivalAssoggettate));
                            // Ids jump from 911 to 914, so 912 and 913 are not passed; 914 and 915
                            // pass CF.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 914, "CF", (DettaglioItem.CodiceFiscaleDipendenteDeceduto));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 915, "CF", (DettaglioItem.CodiceFiscaleAventeDiritto));
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 916, "PC", (DettaglioItem.QuotaSpettanteIndennitaErogate));
                            // This is the last DF field. The id goes from 916 to 920, so 917 to
                            // 919 are not passed.
                            infofloppy("DF", azienda.CodiceFiscale, ProgressivoPercipiente, frame, 920, "PC", (DettaglioItem.ImpostaSostitutivaSaldo));

                            // Annotations are attached only to the row with Rigo 1. A header with
                            // several rows sends them once, and a header with no Rigo 1 row sends
                            // none.
                            if (DettaglioItem.Rigo == 1)
                            {
                                // j is both the counter and the field id, so annotations take DN
                                // ids 1, 2, 3 and onward in the order the collection yields them.
                                int j = 1;
                                // No ordering is applied here. Annotations keep the order in which
                                // GetDatiStampa returned them, filtered by the header Id.
                                foreach (Annotazioni770 rt in Annotazioni770.Where(x => x.IdTestata == item.Id))
                                {
                                    // At most 43 annotations are passed. Example: with 50
                                    // annotations for a header, ids 1 to 43 receive the first 43,
                                    // and the last 7 are still enumerated but passed nowhere,
                                    // since j stops at 44 and is no longer incremented.
                                    if (j < 44)
                                    {
                                        // Each annotation passes only its Codice, with format AN.
                                        infofloppy("DN", azienda.CodiceFiscale, ProgressivoPercipiente, frame, j, "AN", (rt.Codice));
                                        j++;
                                    }
                                }
                            }

                            // The record is written once all of bridator fields are added. Fields added
                            // after this call would land in the next row's record.
                            scrivirecord(file770, recorddati);
                            rigoattuale = null;
                            progressivoattuale = null;
                        }
                    }
                }
            }
        }
    }
}
