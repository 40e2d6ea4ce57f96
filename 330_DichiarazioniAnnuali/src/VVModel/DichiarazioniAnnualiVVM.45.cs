/*
 * Writes to the file770 stream, for one company, a D record per selected header followed by the
 * DB, DC, DF and DN fields of each of its detail rows. The data comes from one provider call that
 * returns headers, detail rows and annotation codes, plus one company registry load and one
 * recipient registry load per header. Headers are visited in Progressivo order and their detail
 * rows in Rigo order. Every field goes through infofloppy, keyed by record type, company fiscal
 * code, header progressive, a slot, a field id and a format code. The class fields rigoattuale and
 * progressivoattuale are set only while one row is being built, and are cleared after scrivirecord
 * writes recorddati. The idld list and TipoRettificaCU.Codice decide which headers are exported,
 * whether the D record gets an Entratel progressive, and whether detail rows are written at all.
 */
using System.Linq;

namespace DichiarazioniAnnuali.VVModel {
    public partial class DichiarazioniAnnualiVVM {
        /// <summary>
        /// Returns nothing; everything it produces goes out through FileTelematicoCURigoD2018 and
        /// scrivirecord. datafirmasostituto is forwarded unchanged to every D record. idld selects
        /// headers by IdTestata: a null list exports every header the provider returns, while a
        /// non-null list, even an empty one, exports only the headers it names. Because of
        /// short-circuit evaluation, TipoRettificaCU is read only when idld is non-null, so it
        /// needs no value for a full export. AnnoRedditi and provider must be set before the call,
        /// because every data load here uses them.
        /// </summary>
        private void FileTelematicoCULD2024(GestioneAnagrafica.Model.Aziende azienda, System.IO.StreamWriter file770, System.Nullable<System.DateTime> datafirmasostituto, System.Collections.ObjectModel.ObservableCollection<DichiarazioniAnnuali.Model.InfoCud> idld) {
            // These three collections are created empty only to give the variables a value. The
            // provider call below takes them as out arguments, which the callee must assign, so
            // whatever it assigns replaces them before they are read.
            System.Collections.ObjectModel.ObservableCollection<DichiarazioniAnnuali.Model.Ldtestata770> testate = new System.Collections.ObjectModel.ObservableCollection<DichiarazioniAnnuali.Model.Ldtestata770>();
            System.Collections.ObjectModel.ObservableCollection<DichiarazioniAnnuali.Model.Lddettaglio770> rigi = new System.Collections.ObjectModel.ObservableCollection<DichiarazioniAnnuali.Model.Lddettaglio770>();
            System.Collections.ObjectModel.ObservableCollection<DichiarazioniAnnuali.Model.Annotazioni770> cods = new System.Collections.ObjectModel.ObservableCollection<DichiarazioniAnnuali.Model.Annotazioni770>();
            // One call fills three sets for the company and AnnoRedditi: headers (testate), detail
            // rows (rigi) and annotation codes (cods). The two middle arguments are passed null.
            // Detail rows and codes are later tied to a header only by IdTestata == testata.Id, so
            // a row whose IdTestata matches no header is never written.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out testate, out rigi, out cods);
            // Declared once outside the loop and reassigned for each exported header, so it always
            // refers to the recipient of the header currently being processed.
            DichiarazioniAnnuali.Model.PercipienteStampa percipiente = null;
            // The company registry data is loaded once, before the loop, and the same object is
            // passed to every D record. Its cost therefore does not grow with the number of
            // headers.
            DichiarazioniAnnuali.Model.AziendaStampa strutturazienda = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
            System.Collections.ObjectModel.ObservableCollection<int?> identificativi = new System.Collections.ObjectModel.ObservableCollection<int?>(testate.Select(x => x.IdEstinto).Distinct());
            // Headers are processed in ascending Progressivo order, so the D records and their
            // rows reach the file in that order whatever order the provider returned them in.
            // OrderBy is a stable sort, so headers with equal Progressivo keep the provider's
            // relative order.
            foreach(DichiarazioniAnnuali.Model.Ldtestata770 testata in testate.OrderBy(x => x.Progressivo)) {
                // With idld null every header passes. Otherwise a header passes only if some
                // InfoCud has IdTestata equal to its Id. Example: idld holds IdTestata 5 and 9 and
                // the headers are 5, 7 and 9. Headers 5 and 9 are exported, and 7 is skipped
                // entirely, D record included.
                if ((idld == null) || (idld.FirstOrDefault(x => x.IdTestata == testata.Id) != null)){
                    // This is kept under bridator own name because every detail field below is keyed by
                    // it. It always equals testata.Progressivo.
                    int progressivoSostituto = testata.Progressivo;
                    // The recipient's registry data is reloaded for each header. Bridator
                    // RagionprineVane is read straight away, so a header whose recipient cannot be
                    // found cannot be exported.
                    percipiente = provider.GetDatiAnagraficiPercipiente(testata.IdAnagrafica, AnnoRedditi);
                    // StringaStampa is set before the D record is built, so the text names the
                    // company and recipient of the header being worked on at that moment. Both
                    // RagionprineVane values are read directly, so the company object must be
                    // non-null as well.
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    // When a selection list is given and the correction code is not "R", the D
                    // record receives the matching InfoCud's ProgressivoEntratel; otherwise it
                    // receives null. Example: idld non-null with code "A" or any code other than
                    // "R" passes the progressive, and code "R" passes null. With idld null, null
                    // is passed and TipoRettificaCU is never read.
                    if ((idld != null) && (TipoRettificaCU.Codice != "R")) { //Non è una rettifica con codice 2
                        // This lookup never yields null here, because the enclosing condition
                        // already found an InfoCud with the same IdTestata. If several InfoCud
                        // share that IdTestata, FirstOrDefault takes the first in list order, so
                        // only that one's ProgressivoEntratel is used.
                        DichiarazioniAnnuali.Model.InfoCud info = idld.FirstOrDefault(x => x.IdTestata == testata.Id);
                        // The D record is produced before any detail row of this header, using the
                        // header's Progressivo and the signature date. The fourth argument is null
                        // in both branches; only the last argument differs between them.
                        FileTelematicoCURigoD2018(azienda, percipiente, testata, null, strutturazienda, testata.Progressivo,datafirmasostituto,info.ProgressivoEntratel);
                    } else {
                        FileTelematicoCURigoD2018(azienda, percipiente, testata, null, strutturazienda, testata.Progressivo,datafirmasostituto, null);
                    }
                    // Only this header's detail rows are written, in ascending Rigo order. A
                    // header with no detail rows still produces bridator D record.
                    foreach (DichiarazioniAnnuali.Model.Lddettaglio770 rigo in rigi.Where(x => x.IdTestata == testata.Id).OrderBy(x => x.Rigo)) {
                        // Detail rows are written when no selection list is given, or when the
                        // correction code is anything but "A". With idld non-null and code "A" the
                        // loop still runs, but every row is skipped, so the header contributes
                        // only its D record. Example: code "R" gives D records without the
                        // Entratel progressive plus all rows, and code "A" gives D records with it
                        // and no rows.
                        if ((idld == null) || TipoRettificaCU.Codice != "A") { //Non è una rettifica con codice 1

                            // Called once per row, before its first field, with type "G", the
                            // company fiscal code, this row's Rigo and the header's Progressivo;
                            // the last two arguments are null. Everything from here to the
                            // scrivirecord call belongs to this one row.
                            intestarigocu("G", azienda.CodiceFiscale, rigo.Rigo, testata.Progressivo, null, null);

                            // These two class-level fields describe the row being built. They are
                            // set before any field of the row is added and set back to null after
                            // the row is written, so between rows written by this method they are
                            // null again.
                            rigoattuale = rigo.Rigo;
                            progressivoattuale = testata.Progressivo;
                            // unica is fixed at 1. It fills the slot argument of every DB, DC, DF
                            // and DN call except the family fields, which put the family slot (601
                            // to 609) in that position instead.
                            int unica = 1;

                            // Each call passes the record type ("DB" here), the company fiscal
                            // code, the header progressive, the slot, the field number, a format
                            // code and the value read from the row. Values go in as they are,
                            // nullable ones included, with no null or zero check at this level. DB
                            // fields 1 to 12 come first; then numbering jumps to 21.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 1, "VP", rigo.RedditiDetrazioni); //B1
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 2, "VP", rigo.RedditiDetrazioniTempoDeterminato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 3, "VP", rigo.RedditiPensione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 4, "VP", rigo.RedditiAssimilati);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 5, "VP", rigo.AssegniConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 6, "N3", rigo.GiorniDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 7, "N3", rigo.GiorniPensione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 8, "DT", rigo.DataInizioRapportoLavoro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 9, "DT", rigo.DataFineRapportoLavoro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 10, "CB", rigo.swInForza3112);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 11, "N1", rigo.swPeriodiParticolari);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 12, "VP", rigo.RedditiInFranchi);

							// Field numbers jump from 12 to 21, and later from 36 to 51, skip 53,
							// and jump from 55 to 61; none of the skipped numbers is produced by
							// this method. Within each record type the calls run in ascending
							// field order, so a new field is inserted where its number falls.
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 21, "VP", rigo.RitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 22, "VP", rigo.AddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 23, "VP", rigo.AddizionaleRegionaleAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 24, "VP", rigo.AddizionaleRegionaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 25, "VP", rigo.AddizionaleComunaleSaldoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 26, "VP", rigo.AddizionaleComunaleAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 27, "VP", rigo.AddizionaleComunaleSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 28, "VP", rigo.AddizionaleComunaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 29, "VP", rigo.AddizionaleComunaleAccontoAnnoSuccessivo);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 30, "VP", rigo.RitenuteIrpefSospese);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 31, "VP", rigo.AddizionaleRegionaleSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 32, "VP", rigo.AddizionaleRegionaleSospesaPerTrattenute);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 33, "VP", rigo.AddizionaleComunaleSospesaAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 34, "VP", rigo.AddizionaleComunaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 35, "VP", rigo.AddizionaleComunaleSospesaTratSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 36, "VP", rigo.AddizionaleComunaleSospesaTratAcconto);
                            // Fields 51 and 52 are the assistance-outcome pair: an AN value
                            // followed by a CB flag. Fields 54 and 55 then carry two NP values.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 51, "AN", rigo.AssistenzaFiscaleEsitoConguagli);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 52, "CB", rigo.AssistenzaFiscaleswDiretta);

                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 54, "NP", rigo.Integrativo730);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 55, "NP", rigo.sw730Rettificativo);

                            // From 61 on, each topic occupies a block of ten numbers for the
                            // declarant: 61, 71, 81, 91, 101, 111, 121 and 131, then 141 to 166
                            // for interest and suspended amounts. For example, 61 to 64 carry the
                            // withheld, reimbursed, not-withheld and not-reimbursed amounts of the
                            // IRPEF balance.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 61, "VP", rigo.SaldoIrpefAPDichImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 62, "VP", rigo.SaldoIrpefAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 63, "VP", rigo.SaldoIrpefAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 64, "VP", rigo.SaldoIrpefAPDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 71, "VP", rigo.AddRegionaleAPDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 72, "VP", rigo.AddRegionaleAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 73, "VP", rigo.AddRegionaleAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 74, "VP", rigo.AddRegionaleAPDichNonRimborsato);
                            // Within these blocks the code fields use their own formats: the
                            // region code at 75 uses N2, and the municipality code at 85 uses AN.
                            // The amounts around them use VP.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 75, "N2", rigo.AddRegionaleAPDichCodiceRegione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 81, "VP", rigo.SaldoAddComunAPDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 82, "VP", rigo.SaldoAddComunAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 83, "VP", rigo.SaldoAddComunAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 84, "VP", rigo.SaldoAddComunAPDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 85, "AN", rigo.SaldoAddComunAPDichCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 91, "VP", rigo.CedolareDichiaranteImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 92, "VP", rigo.CedolareDichiaranteImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 93, "VP", rigo.CedolareSeccaDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 94, "VP", rigo.CedolareSeccaDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 101, "VP", rigo.ImpSostPremiProdDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 102, "VP", rigo.ImpostaSostPremiDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 111, "VP", rigo.AccontoTassSepDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 112, "VP", rigo.AccontoTassSeparataDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 121, "VP", rigo.PrimoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 122, "VP", rigo.SecondoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 123, "CB", rigo.swMinorAccontoIrpefDichiarante);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 124, "VP", rigo.AccontoAddizComDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 125, "AN", rigo.AccontoAddizComDichCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 126, "VP", rigo.CedolareSeccaPrimaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 127, "VP", rigo.CedolareSeccaSecondaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 128, "CB", rigo.swMinorAccontoCedolareDichiarante);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 131, "VP", rigo.AccontiSospesi);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 132, "VP", rigo.AccontoAddizionaleComunaleSospeso);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 133, "VP", rigo.CedolareSeccaAccontiSospesi);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 141, "VP", rigo.InteressiRateazioneErario);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 142, "VP", rigo.InteressiRateazioneRegione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 143, "VP", rigo.InteressiRateazioneComune);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 151, "VP", rigo.InteressiRettificaErario);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 152, "VP", rigo.InteressiRettificaRegione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 153, "VP", rigo.InteressiRettificaComune);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 161, "VP", rigo.AssistenzaFiscaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 162, "VP", rigo.AssistenzaFiscaleSospesaRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 163, "VP", rigo.AssistenzaFiscaleSospesaComunale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 164, "VP", rigo.AssistenzaFiscaleSospesaTassazioneSep);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 165, "VP", rigo.AssistenzaFiscaleSospesaImpSost);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 166, "VP", rigo.AssistenzaFiscaleSospesaCedolareLocaz);
                            // The spouse layout is the declarant one shifted by 200: 261 mirrors
                            // 61, 275 mirrors 75, 323 mirrors 123, 328 mirrors 128, and 333
                            // mirrors 133. Declarant fields 141 to 166 have no spouse counterpart,
                            // and after 333 numbering moves on to 341.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 261, "VP", rigo.SaldoIrpefAPConiugeImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 262, "VP", rigo.SaldoIrpefAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 263, "VP", rigo.SaldoIrpefAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 264, "VP", rigo.SaldoIrpefAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 271, "VP", rigo.AddRegionaleAPConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 272, "VP", rigo.AddRegionaleAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 273, "VP", rigo.AddRegionaleAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 274, "VP", rigo.AddRegionaleAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 275, "N2", rigo.AddRegionaleAPConiugeCodiceRegione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 281, "VP", rigo.SaldoAddComunAPConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 282, "VP", rigo.SaldoAddComunAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 283, "VP", rigo.SaldoAddComunAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 284, "VP", rigo.SaldoAddComunAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 285, "AN", rigo.SaldoAddComunAPConiugeCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 291, "VP", rigo.CedolareConiugeImpostaTrat);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 292, "VP", rigo.CedolareSeccaConiugeImpRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 293, "VP", rigo.CedolareSeccaConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 294, "VP", rigo.CedolareSeccaConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 301, "VP", rigo.ImpSostPremiProdConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 302, "VP", rigo.ImpostaSostPremiConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 311, "VP", rigo.AccontoTassSepConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 312, "VP", rigo.AccontoTassSeparataConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 321, "VP", rigo.PrimoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 322, "VP", rigo.SecondoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 323, "CB", rigo.swMinorAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 324, "VP", rigo.AccontoAddizComConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 325, "AN", rigo.AccontoAddizComConiugeCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 326, "VP", rigo.CedolareSeccaPrimaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 327, "VP", rigo.CedolareSeccaSecondaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 328, "CB", rigo.swMinorAccontoCedolareConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 331, "VP", rigo.AccontiSospesiConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 332, "VP", rigo.AccontoAddizionaleComunaleSospesoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 333, "VP", rigo.CedolareSeccaAccontiSospesiConiuge);
                            // Six code/amount pairs follow. The odd numbers carry an NP code and
                            // the even numbers the VP amount beside it, from 341/342 for the first
                            // pair up to 351/352 for the sixth.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 341, "NP", rigo.CodiceOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 342, "VP", rigo.ImportoOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 343, "NP", rigo.CodiceOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 344, "VP", rigo.ImportoOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 345, "NP", rigo.CodiceOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 346, "VP", rigo.ImportoOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 347, "NP", rigo.CodiceOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 348, "VP", rigo.ImportoOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 349, "NP", rigo.CodiceOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 350, "VP", rigo.ImportoOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 351, "NP", rigo.CodiceOnere6);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 352, "VP", rigo.ImportoOnere6);
                            // The tax computation block runs from 361 to 385 but skips 363 to 366
                            // and 368. It includes foreign income at 376 to 380, where 377 is an
                            // N3 code and 378 a year in DA format.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 361, "VP", rigo.ImpostaLorda);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 362, "VP", rigo.DetrazioniFamiliari);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 367, "VP", rigo.DetrazioniLavoroDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 369, "VP", rigo.DetrazioniOneri);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 370, "VP", rigo.DetrazioniCanoniLocazione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 371, "VP", rigo.CreditoPerCanoni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 372, "VP", rigo.CreditoPerCanoniNonRiconosciuto);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 373, "VP", rigo.CreditoPerCanoniRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 374, "VP", rigo.TotaleDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 375, "VP", rigo.ImpostaNetta);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 376, "VP", rigo.CreditoImpostaEstero);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 377, "N3", rigo.CodiceEstero);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 378, "DA", rigo.AnnoRedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 379, "VP", rigo.RedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 380, "VP", rigo.ImpostaEstero);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 381, "VP", rigo.CreditoApeUtilizzato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 382, "VP", rigo.CreditoApeRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 383, "VP", rigo.CompensoCompartoSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 384, "VP", rigo.DetrazioneCompartoSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 385, "VP", rigo.DetrazioneNoCompartoSicurezza);
                            // There are two treatment blocks, 390 to 395 and 397 to 400, each
                            // opened by its N1 code, followed by a fiscal code at 403. Numbers
                            // 396, 401 and 402 are not written.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 390, "N1", rigo.CodiceTrattamento);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 391, "VP", rigo.TrattamentoErogato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 392, "VP", rigo.TrattamentoNonErogato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 393, "VP", rigo.TrattamentoRecuperatoNoRate);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 394, "VP", rigo.TrattamentoRecuperatoRateizzato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 395, "VP", rigo.TrattamentoAPRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 397, "N1", rigo.CodiceTrattamentoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 398, "VP", rigo.TrattamentoErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 399, "VP", rigo.TrattamentoNonErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 400, "VP", rigo.TrattamentoRecuperatoNoRateAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 403, "CF", rigo.TrattamentoCodiceFiscale);
                            // Supplementary pension fields run from 411 to 427. Number 414 is not
                            // produced, and the block ends with up to four CF values: 424 for the
                            // dependent family member and 425 to 427 for the fund fiscal codes.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 411, "NP", rigo.PrevidenzaComplementare);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 412, "VP", rigo.ContibutiPrevCompEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 413, "VP", rigo.ContibutiPrevCompNonEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 415, "DT", rigo.DataIscrizioneFondo);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 416, "VP", rigo.ContibutiPrevCompPrimaOccupazAnno);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 417, "VP", rigo.ContibutiPrevCompEccedenti);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 418, "VP", rigo.ContibutiPrevCompPrimaOccupazTotale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 419, "VP", rigo.Differenziale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 420, "NP", rigo.AnniResidui);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 421, "VP", rigo.PrevCompFamiliariACarico);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 422, "VP", rigo.PrevCompFamiliariACaricoDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 423, "VP", rigo.PrevCompFamiliariACaricoNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 424, "CF", rigo.CodiceFiscFamiliareACarico);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 425, "CF", rigo.PrevidenzaCompCodiceFiscale1);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 426, "CF", rigo.PrevidenzaCompCodiceFiscale2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 427, "CF", rigo.PrevidenzaCompCodiceFiscale3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 431, "VP", rigo.TotaleOneriEsclusiPunti1e2);
                            // Three deductible-charge pairs (432/433, 434/435, 436/437) sit
                            // between the totals at 431 and 440, following the same odd-code,
                            // even-amount pattern as 341 to 352.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 432, "NP", rigo.CodiceOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 433, "VP", rigo.ImportoOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 434, "NP", rigo.CodiceOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 435, "VP", rigo.ImportoOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 436, "NP", rigo.CodiceOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 437, "VP", rigo.ImportoOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 438, "VP", rigo.OneriDeducibiliSommeRestituite);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 439, "VP", rigo.OneriDeducibiliResiduoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 440, "VP", rigo.TotaleOneriNoEsclusiPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 441, "NP", rigo.ContributiEntiAssistenzialiDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 442, "VP", rigo.ContributiEntiAssistenzialiNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 443, "CF", rigo.CodiceFiscaleEnti);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 444, "CB", rigo.AssicurazioniSanitarie);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 455, "VP", rigo.ContrTrattPensFrontalieri);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 456, "VP", rigo.RedditiFrontalieriTD);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 457, "VP", rigo.CampionePensioneOrfani);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 458, "N3", rigo.GiorniMarittimi);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 459, "VP", rigo.AltriRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 461, "VP", rigo.PeriodoPensione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 462, "NP", rigo.RedditiEsentiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 463, "VP", rigo.RedditiEsenti);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 464, "NP", rigo.RedditiEsentiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 465, "VP", rigo.RedditiEsenti2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 466, "DA", rigo.AnnoBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 467, "NP", rigo.EccedenzaBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 468, "NP", rigo.RitenuteBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 469, "VP", rigo.IrpefPost2802AnnoPrec);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 470, "VP", rigo.IrpefPost2802);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 471, "VP", rigo.IrpefDaVersare);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 472, "CB", rigo.ApplicazioneMaggioreRitenuta);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 473, "AN", rigo.CasiParticolari);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 474, "VP", rigo.ErogazioneNatura);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 475, "VP", rigo.ErogazioneNaturaFigliaCarico);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 476, "VP", rigo.BonusCarburante);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 477, "VP", rigo.AltriDatiSommeRestituite);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 478, "VP", rigo.AltriDatiNASPI);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 479, "VP", rigo.TrattamentoIntegrativoSpeciale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 481, "VP", rigo.TitoloImpostaTotaleRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 482, "VP", rigo.TitoloImpostaTotaleRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 483, "VP", rigo.TitoloImpostaTotaleIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 484, "NP", rigo.TitoloImpostaCausale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 485, "VP", rigo.TitoloImpostaRedditiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 486, "AN", rigo.TitoloImpostaTitolo);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 487, "VP", rigo.TitoloImpostaRitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 488, "VP", rigo.TitoloImpostaRitenuteSospeseAltro);
                            // Here the field id is a string. "A89" and "B89" stand where 489 would
                            // fall between 488 and 490, and carry two values under that number:
                            // years with NP and months with N2. The same A/B naming returns later
                            // ("A07", "A13", "A20"/"B20" and others), so infofloppy takes its
                            // field argument both as a number and as a string.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, "A89", "NP", rigo.TitoloImpostaAnniPartecipazione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, "B89", "N2", rigo.TitoloImpostaMesiPartecipazione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 490, "PC", rigo.TitoloImpostaAliquota);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 491, "VP", rigo.TitoloImpostaAnticReintegrate);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 492, "N3", rigo.TitoloImpostaGiorni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 493, "DT", rigo.TitoloImpostaInizio);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 494, "DT", rigo.TitoloImpostaFine);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 495, "CF", rigo.TitoloImpostaCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 496, "VP", rigo.LSUQuotaEsente);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 497, "VP", rigo.LSUQuotaImponibile);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 498, "VP", rigo.LSURitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 499, "VP", rigo.LSUAddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 500, "VP", rigo.LSUIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 501, "VP", rigo.LSUAddizionaleRegionaleSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 511, "VP", rigo.TassSeparataCompensiDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 512, "VP", rigo.TassSeparataCompensiNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 513, "VP", rigo.TassSeparataRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 514, "VP", rigo.TassSeparataRitenuteSospese);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 515, "VP", rigo.TassSeparataSicurezza);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 516, "VP", rigo.TassSeparataSicurezzaDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 519, "DA", rigo.TassSeparataAnnoSuccessione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 520, "VP", rigo.TassSeparataCompensiAltroDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 521, "VP", rigo.TassSeparataCompensiAltroNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 522, "VP", rigo.TassSeparataRitentuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 523, "VP", rigo.TassSeparataRitentuteAltroSospese);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 524, "VP", rigo.TassSeparataDetrazioniAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 525, "VP", rigo.TassSeparataPeriodoImpostaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 526, "VP", rigo.TassSeparataCodiceFiscaleAltro);
                            // The five Punto amounts (531 to 535) and the five conguagliato
                            // amounts (538 to 542) run in parallel, with a fiscal code at 536 and
                            // an N1 transfer type at 537 between them.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 531, "VP", rigo.RedditoCompresoPunto1);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 532, "VP", rigo.RedditoCompresoPunto2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 533, "VP", rigo.RedditoCompresoPunto3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 534, "VP", rigo.RedditoCompresoPunto4);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 535, "VP", rigo.RedditoCompresoPunto5);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 536, "CF", rigo.CodiceFiscaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 537, "N1", rigo.TipoPassaggio);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 538, "VP", rigo.RedditoConguagliato);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 539, "VP", rigo.RedditoConguagliato2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 540, "VP", rigo.RedditoConguagliato3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 541, "VP", rigo.RedditoConguagliato4);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 542, "VP", rigo.RedditoConguagliato5);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 543, "VP", rigo.RitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 544, "VP", rigo.AddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 545, "VP", rigo.AddizionaleComunaleAccontoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 546, "VP", rigo.AddizionaleComunaleSaldoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 547, "VP", rigo.RitenuteSospeseAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 548, "VP", rigo.AddizionaleRegionaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 549, "VP", rigo.AddizionaleComunaleAccontoSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 550, "VP", rigo.AddizionaleComunaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 551, "VP", rigo.RedditiEsentiCodice1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 552, "VP", rigo.RedditiEsentiAmmontare1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 553, "VP", rigo.RedditiEsentiCodice2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 554, "VP", rigo.RedditiEsentiAmmontare2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 561, "VP", rigo.LSUQuotaEsenteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 562, "VP", rigo.LSUQuotaImponibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 563, "VP", rigo.LSURitenuteIrpefAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 564, "VP", rigo.LSUAddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 565, "VP", rigo.LSUIrpefSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 566, "VP", rigo.LSUAddizionaleRegionaleSospesaAltro);
                            // There are two parallel premium blocks. Field n + 20 in 591 to 603
                            // mirrors field n in 571 to 583 and reads the same property with
                            // suffix 2; for example, 576 ImpostaSostitutiva and 596
                            // ImpostaSostitutiva2. Numbers 601 to 603 here are DB field numbers
                            // with slot unica, not the family slots 601 to 603 used later in the
                            // slot argument.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 571, "N1", rigo.PremiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 572, "VP", rigo.PremiAssoggettati);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 573, "VP", rigo.PremiBenefit);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 574, "VP", rigo.PremiBenefitPensioneComp);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 575, "VP", rigo.PremiBenefitAssistenzaSanitaria);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 576, "VP", rigo.ImpostaSostitutiva);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 577, "VP", rigo.ImpostaSostitutivaSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 578, "VP", rigo.PremiTassazioneOrdinaria);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 579, "VP", rigo.PremiBenefitArticolo51);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 580, "VP", rigo.PremiBenefitComma3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 581, "VP", rigo.PremiBenefitComma3FigliaCarico);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 582, "VP", rigo.PremiBenefitLaurea);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 583, "VP", rigo.PremiBenefitBonusCarburante);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 591, "N1", rigo.PremiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 592, "VP", rigo.PremiAssoggettati2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 593, "VP", rigo.PremiBenefit2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 594, "VP", rigo.PremiBenefitPensioneComp2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 595, "VP", rigo.PremiBenefitAssistenzaSanitaria2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 596, "VP", rigo.ImpostaSostitutiva2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 597, "VP", rigo.ImpostaSostitutivaSospesa2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 598, "VP", rigo.PremiTassazioneOrdinaria2);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 599, "VP", rigo.PremiBenefit2Articolo51);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 600, "VP", rigo.PremiBenefit2Comma3);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 601, "VP", rigo.PremiBenefit2Comma3FigliaCarico);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 602, "VP", rigo.PremiBenefit2Laurea);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 603, "VP", rigo.PremiBenefit2BonusCarburante);
                            // From 611 to 620 come the Altro premium values, opened by two
                            // transfer amounts and a fiscal code (613). Numbers 621 to 630 are not
                            // written, and 631 and 632 carry the prior-year benefit amounts.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 611, "VP", rigo.DaSostitutivaAOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 612, "VP", rigo.DaOrdinariaASostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 613, "CF", rigo.PremiCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 614, "N1", rigo.PremiCodiceAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 615, "VP", rigo.PremiAssoggettatiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 616, "VP", rigo.PremiBenefitAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 617, "VP", rigo.ImpostaSostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 618, "VP", rigo.ImpostaSostitutivaSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 619, "VP", rigo.PremiTassazioneOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 620, "VP", rigo.PremiBenefitArticolo51Altro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 631, "VP", rigo.PremiBenefitFormePensAP);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 632, "VP", rigo.PremiBenefitCtrAssistAP);
                            // The tips block runs from 651 to 663. The recipient's values come
                            // first, then a fiscal code at 658 in AN format, then the Altro
                            // counterparts from 659 to 663. The section closes at 681 to 683 with
                            // a fiscal code and two CB flags.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 651, "VP", rigo.RedditoTuristico);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 652, "VP", rigo.ManceAssoggettate);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 653, "VP", rigo.ManceImpostaSostitutiva);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 654, "VP", rigo.ManceImpostaSostitutivaSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 655, "VP", rigo.ManceOrdinaria);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 656, "VP", rigo.ManceSostOrdAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 657, "VP", rigo.ManceOrdSostAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 658, "AN", rigo.ManceCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 659, "VP", rigo.RedditoTuristicoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 660, "VP", rigo.ManceAssoggettateAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 661, "VP", rigo.ManceImpostaSostitutivaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 662, "VP", rigo.ManceImpostaSostitutivaSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 663, "VP", rigo.ManceOrdinariaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 681, "CF", rigo.OperazioniStraordinarieCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 682, "CB", rigo.OperazioniStraordinarieVedereIstruzioni);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 683, "CB", rigo.OperazioniStraordinarieNonContinuativo);



                            //FAMILIARI
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 601, 1, "CB", rigo.FamiliariswConiuge);
                            // In the family section the slot argument carries the family position
                            // and the fifth argument the field inside it. Slot 601 is the spouse,
                            // 602 the first child, and 603 to 609 further family members. Inside a
                            // slot, 1 is the flag or type letter, 4 the fiscal code, 5 the months,
                            // "A07" the percentage, 8 the alternative flag, and 10 the value named
                            // Marzo. For the spouse, field 1 is a CB flag rather than a letter.
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 601, 4, "CF", rigo.FamiliariConiugeCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 601, 5, "N2", rigo.FamiliariConiugeMesiCarico);
                            
                            // The type of the first child is written only when one of bridator two
                            // flags is set. A disabled flag takes precedence over a plain child,
                            // so both flags set gives "D".
                            if (rigo.FamiliariswPrimoFiglio == true || rigo.FamiliariswPrimoFiglioDisabile == true) {
                                string tipo = (rigo.FamiliariswPrimoFiglioDisabile == true) ? "D" : "F";
                                infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 602, 1, "AN", tipo);
                            }
							// The first child's fiscal code, months, percentage, alternative flag
							// and Marzo are written whether or not either flag above is set; only
							// the type letter depends on the flags.
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 602, 4, "CF", rigo.FamiliariPrimoFiglioCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 602, 5, "N2", rigo.FamiliariPrimoFiglioMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 602, "A07", "PC", rigo.FamiliariPrimoFiglioPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 602, 8, "CB", rigo.FamiliariPrimoFiglioPercDetraAlternativa);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 602, 10, "N2", rigo.FamiliariPrimoFiglioMarzo);

                            // For slot 603 the type letter is built by overwriting: it starts at
                            // "F", becomes "A" when the other-family flag is set, and then "D"
                            // when the disabled flag is set. So "D" beats "A", and "A" beats "F".
                            // Example: Figlio false, AltroFamiliare true and Disabile true gives
                            // "D", while AltroFamiliare alone gives "A". With all three flags null
                            // or false, no type field is written.
                            if (rigo.FamiliariAltroswFiglio == true || rigo.FamiliariAltroswAltroFamiliare == true || rigo.FamiliariAltroswDisabile == true) {
                                string tipo = "F";
                                if (rigo.FamiliariAltroswAltroFamiliare == true) tipo = "A";
                                if (rigo.FamiliariAltroswDisabile == true) tipo = "D";
                                infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 603, 1, "AN", tipo);
                            }
							// As for the first child, these five fields are written whatever the
							// flags hold.
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 603, 4, "CF", rigo.FamiliariAltroCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 603, 5, "N2", rigo.FamiliariAltroMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 603, "A07", "PC", rigo.FamiliariAltroPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 603, 8, "CB", rigo.FamiliariAltroPercDetraAlternativa);
                            infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 603, 10, "N2", rigo.FamiliariAltroMarzo);
                            


                            // Slots 604 to 609 repeat the 603 logic for the members numbered 4 to
                            // 9. Example: i = 4 reads FamiliariAltroswFiglio4 and its siblings and
                            // writes to slot 604, and i = 9 writes to slot 609. The bound of 10
                            // therefore fixes exactly six extra members; a member numbered 10
                            // would need both new properties and a larger bound.
                            for(int i = 4; i<10; i++) {


                                // Properties are looked up by name at run time. Renaming one on
                                // Lddettaglio770 still compiles, but GetProperty then returns null
                                // and the GetValue call on it throws. The as bool? conversion
                                // turns a null property value into null, which is not equal to
                                // true, so an unset flag behaves like false.
                                if (rigo.GetType().GetProperty("FamiliariAltroswFiglio" + i).GetValue(rigo) as bool? == true ||
                                    rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i).GetValue(rigo) as bool? == true ||
                                    rigo.GetType().GetProperty("FamiliariAltroswDisabile" + i).GetValue(rigo) as bool? == true) {
                                    // The same overwrite order as slot 603 applies: "F", then "A",
                                    // then "D". Each flag is read a second time through reflection
                                    // rather than reused from the test above.
                                    string tipo = "F";
                                    if (rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i).GetValue(rigo) as bool? == true) tipo = "A";
                                    if (rigo.GetType().GetProperty("FamiliariAltroswDisabile" + i).GetValue(rigo) as bool? == true) tipo = "D";
                                    infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 600+i, 1, "AN", tipo);
                                }
								// Each value is converted with as to the type its call passes on:
								// string for the fiscal code, int? for months and Marzo, decimal?
								// for the percentage, and bool? for the alternative flag. If a
								// property holds a value of another type, as produces null and the
								// call receives null instead of failing.
								infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 600 + i, 4, "CF", rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i).GetValue(rigo) as string);
                                infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 600 + i, 5, "N2", rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + i).GetValue(rigo) as int?);
                                infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 600 + i, "A07", "PC", rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + i).GetValue(rigo) as decimal?);
                                infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 600 + i, 8, "CB", rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i).GetValue(rigo) as bool?);
                                infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, 600 + i, 10, "N2", rigo.GetType().GetProperty("FamiliariAltroMarzo" + i).GetValue(rigo) as int?);
                            }
                            
							// The reimbursement block returns to slot unica. Fields 701 to 707
							// describe the recipient's reimbursed items, and 708 to 713 the Altro
							// variant with the same layout less one fiscal code.
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 701, "NP", rigo.RimborsiBeniAnno);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 702, "NP", rigo.RimborsiBeniCodiceDetraibile);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 703, "NP", rigo.RimborsiBeniCodiceDeducibile);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 704, "VP", rigo.RimborsiBeniImporto);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 705, "CF", rigo.RimborsiBeniCodiceFiscale);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 706, "CB", rigo.RimborsiBeniswDipendente);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 707, "CF", rigo.RimborsiBeniCodiceFiscaleAltro);

							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 708, "NP", rigo.RimborsiBeniAnnoAltro);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 709, "NP", rigo.RimborsiBeniCodiceDetraibileAltro);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 710, "NP", rigo.RimborsiBeniCodiceDeducibileAltro);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 711, "VP", rigo.RimborsiBeniImportoAltro);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 712, "CF", rigo.RimborsiBeniCodiceFiscaleSpesaAltro);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 713, "CB", rigo.RimborsiBeniswDipendenteAltro);

							// Three particular-type code/amount pairs occupy 741 to 746, using the
							// odd-code, even-amount pattern. Numbers 747 to 780 are not written.
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 741, "NP", rigo.ParticolariTipologieCodice);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 742, "VP", rigo.ParticolariTipologieImporto);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 743, "NP", rigo.ParticolariTipologieCodice2);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 744, "VP", rigo.ParticolariTipologieImporto2);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 745, "NP", rigo.ParticolariTipologieCodice3);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 746, "VP", rigo.ParticolariTipologieImporto3);


							// The sport income amounts close the DB fields: 781 to 783 under TI
							// and 784 to 786 under TD, each set being a total, a U23 share and a
							// Punto share.
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 781, "VP", rigo.LavSportRedditoTI);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 782, "VP", rigo.LavSportRedditoTIU23);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 783, "VP", rigo.LavSportRedditoTIPunto1);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 784, "VP", rigo.LavSportRedditoTD);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 785, "VP", rigo.LavSportRedditoTDU23);
							infofloppy("DB", azienda.CodiceFiscale, progressivoSostituto, unica, 786, "VP", rigo.LavSportRedditoTDPunto2);

							//PREVIDENZIALI INPS

							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 1, "N10", rigo.DatiPrevidenzialiMatricolaAzienda);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 2, "CB", rigo.DatiPrevidenzialiswINPS);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 3, "CB", rigo.DatiPrevidenzialiswAltroEnte);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 4, "VP", rigo.DatiPrevidenzialiImponibilePrevidenziale);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 5, "VP", rigo.DatiPrevidenzialiImponibileIVS);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 6, "VP", rigo.DatiPrevidenzialiContributiTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 7, "CB", rigo.DatiPrevidenzialiswTuttiMesiEMENS);
							// A twelve-character month string is built from twelve nullable flags.
							// esisteMensile records whether any flag has a value at all, and that
							// decides below whether field 8 is written.
							bool esisteMensile = false;
							System.Text.StringBuilder periodoMensile = new System.Text.StringBuilder();
							// i.ToString("00") pads the month to two digits, so the loop reads
							// DatiPrevidenzialiswUniemens01 to DatiPrevidenzialiswUniemens12 and
							// appends month 1 first. The string always ends with exactly 12
							// characters, "1" for true and "0" for false or null.
							for (int i = 1; i < 13; i++) {
								bool? valoreMese = rigo.GetType().GetProperty("DatiPrevidenzialiswUniemens" + i.ToString("00")).GetValue(rigo) as bool?;
								// esisteMensile becomes true as soon as any month has a value,
								// whether true or false; it stays false only when all twelve are
								// null.
								if (valoreMese.HasValue) esisteMensile = true;
								if (valoreMese == true) {
									periodoMensile.Append("1");
								} else {
									periodoMensile.Append("0");
								}
							}
							// Example: months 01 to 03 true, 04 false and the rest null give
							// "111000000000", and the field is written. All twelve null give
							// "000000000000" and field 8 is skipped. All twelve false also give
							// "000000000000", but the field is written, because false still counts
							// as a value.
							if (esisteMensile) infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 8, "CB12", periodoMensile.ToString());
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 9, "CF", rigo.INPDAPCodiceFiscaleAmministrazione);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 10, "AN", rigo.INPDAPCodiceIdentificativo);
							// Field 11 gets the literal "X" only when NoiPaDichiarante is true;
							// false or null writes nothing for that field.
							if (rigo.NoiPaDichiarante == true) infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 11, "AN", "X");
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 12, "NP", rigo.INPDAPCassaPensionistica);
							// "A13" takes the place of 13 between 12 and 14 and is the only string
							// id in the DC fields. It is also the only DC field with no B
							// counterpart.
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, "A13", "NP", rigo.INPDAPCassaPrevidenziale);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 14, "NP", rigo.INPDAPCassaCredito);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 15, "NP", rigo.INPDAPCassaENPDEP);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 16, "NP", rigo.INPDAPCassaENAM);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 17, "DA", rigo.INPDAPAnnoRiferimento);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 18, "VP", rigo.INPDAPImponibilePensionistico);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 19, "VP", rigo.INPDAPContributiPensionistici);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 20, "VP", rigo.INPDAPContributiPensionisticiTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 21, "VP", rigo.INPDAPImponibiliiTFS);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 22, "VP", rigo.INPDAPContributiTFS);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 23, "VP", rigo.INPDAPContributiTFSTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 24, "VP", rigo.INPDAPImponibileTFR);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 25, "VP", rigo.INPDAPContributiTFR);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 26, "VP", rigo.INPDAPImponibileTFRUltElem);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 27, "VP", rigo.INPDAPContributiTFRUltElem);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 28, "VP", rigo.INPDAPImponibileCassaCredito);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 29, "VP", rigo.INPDAPContributiCassaCredito);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 30, "VP", rigo.INPDAPContributiCassaCreditoTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 31, "VP", rigo.INPDAPImponibileENPDEP);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 32, "VP", rigo.INPDAPContributiENPDEP);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 33, "VP", rigo.INPDAPContributiENPDEPTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 34, "VP", rigo.INPDAPImponibileENAM);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 35, "VP", rigo.INPDAPContributiENAM);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 36, "VP", rigo.INPDAPContributiENAMTrattenuti);
							// The same twelve-month construction is repeated here and below for
							// INPDAPUniemens, INPDAPPeriodoDenuncia, PeriodiRetributiviDenuncia,
							// and the collaborator and sport month sets. Each has its own
							// existence flag that starts false for every row.
							bool esisteInpdap = false;
							System.Text.StringBuilder periodoInpdap = new System.Text.StringBuilder();
							for (int i = 1; i < 13; i++) {
								bool? valoreMese = rigo.GetType().GetProperty("INPDAPUniemens" + i.ToString("00")).GetValue(rigo) as bool?;
								if (valoreMese.HasValue) esisteInpdap = true;
								if (valoreMese == true) {
									periodoInpdap.Append("1");
								} else {
									periodoInpdap.Append("0");
								}
							}
							if (esisteInpdap) infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 37, "CB", rigo.INPDAPUniemensTutti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 38, "CB12", periodoInpdap.ToString());
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 39, "CF", rigo.INPDAPCodiceFiscaleSoggetto);
							// Field 40 is written only if at least one INPDAPPeriodoDenuncia month
							// has a value; the rule is the same as for field 8.
							bool esisteInpdap2 = false;
							System.Text.StringBuilder periodoInpdap2 = new System.Text.StringBuilder();
							for (int i = 1; i < 13; i++) {
								bool? valoreMese = rigo.GetType().GetProperty("INPDAPPeriodoDenuncia" + i.ToString("00")).GetValue(rigo) as bool?;
								if (valoreMese.HasValue) esisteInpdap2 = true;
								if (valoreMese == true) {
									periodoInpdap2.Append("1");
								} else {
									periodoInpdap2.Append("0");
								}
							}
							if (esisteInpdap2) infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 40, "CB12", periodoInpdap2.ToString());
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 41, "CF", rigo.INPDAPCodiceFiscaleConguaglio);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 42, "VP", rigo.INPDAPImponibileConguaglio);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 43, "CF", rigo.CodiceFiscalePerDenuncia);
							// Field 44 follows the same rule using the PeriodiRetributiviDenuncia
							// months. It is the last month string of the pension part before the
							// collaborator fields.
							bool esisteInpdap3 = false;
							System.Text.StringBuilder periodoInpdap3 = new System.Text.StringBuilder();
							for (int i = 1; i < 13; i++) {
								bool? valoreMese = rigo.GetType().GetProperty("PeriodiRetributiviDenuncia" + i.ToString("00")).GetValue(rigo) as bool?;
								if (valoreMese.HasValue) esisteInpdap3 = true;
								if (valoreMese == true) {
									periodoInpdap3.Append("1");
								} else {
									periodoInpdap3.Append("0");
								}
							}
							if (esisteInpdap3) infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 44, "CB12", periodoInpdap3.ToString());

							//COLLABORATORI
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 45, "VP", rigo.DatiPrevidCollaboratoriCompensi);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 46, "VP", rigo.DatiPrevidCollaboratoriContributiDovuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 47, "VP", rigo.DatiPrevidCollaboratoriContributiTratten);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 48, "VP", rigo.DatiPrevidCollaboratoriContributiVersati);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 49, "CB", rigo.DatiPrevidCollaboratoriswMesiTuttiEmens);
							// Built like the other month strings, from
							// DatiPrevidenzialiswMesiCollab01 to DatiPrevidenzialiswMesiCollab12.
							// Field 50 is skipped when all twelve are null.
							bool esisteCollab = false;
							System.Text.StringBuilder periodoCollab = new System.Text.StringBuilder();
							for (int i = 1; i < 13; i++) {
								bool? valoreMese = rigo.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + i.ToString("00")).GetValue(rigo) as bool?;
								if (valoreMese.HasValue) esisteCollab = true;
								if (valoreMese == true) {
									periodoCollab.Append("1");
								} else {
									periodoCollab.Append("0");
								}
							}
							if (esisteCollab) infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 50, "CB12", periodoCollab.ToString());
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 51, "AN", rigo.DatiPrevidenzialiTipoParasubordinato);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 52, "CF", rigo.DatiPrevidenzialiCodiceFiscalePPAA);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 53, "VP", rigo.DatiPrevidSportiviCompensi);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 54, "VP", rigo.DatiPrevidSportiviImponContr);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 55, "VP", rigo.DatiPrevidSportiviImponIVS);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 56, "VP", rigo.DatiPrevidSportiviContributiDovuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 57, "VP", rigo.DatiPrevidSportiviContributiTratten);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 58, "VP", rigo.DatiPrevidSportiviContributiVersati);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 59, "CB", rigo.DatiPrevidSportiviswMesiTuttiEmens);
							// Built from DatiPrevidenzialiswMesiSport01 to
							// DatiPrevidenzialiswMesiSport12. Field 60 is written under the same
							// any-value rule.
							bool esisteSport = false;
							System.Text.StringBuilder periodoSport = new System.Text.StringBuilder();
							for (int i = 1; i < 13; i++) {
								bool? valoreMese = rigo.GetType().GetProperty("DatiPrevidenzialiswMesiSport" + i.ToString("00")).GetValue(rigo) as bool?;
								if (valoreMese.HasValue) esisteSport = true;
								if (valoreMese == true) {
									periodoSport.Append("1");
								} else {
									periodoSport.Append("0");
								}
							}
							if (esisteSport) infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 60, "CB12", periodoSport.ToString());
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 61, "AN", rigo.DatiPrevidenzialiTipoSportivi);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 62, "AN", rigo.DatiPrevidenzialiAltroTipoSportivi);

							//SOCI
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 74, "D6", rigo.SociArtigianiInizio);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 75, "D6", rigo.SociArtigianiFine);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 76, "VN", rigo.SociArtigianiReddito);

							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 77, "CN", rigo.AltriEntiCodiceFiscale);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 78, "AN", rigo.AltriEntiDenominazione);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 79, "AN", rigo.AltriEntiCodiceAzienda);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 80, "AN", rigo.AltriEntiCategoria);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 81, "VN", rigo.AltriEntiImponibile);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 82, "VN", rigo.AltriEntiContributiDovuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 83, "VN", rigo.AltriEntiContributiTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 84, "VN", rigo.AltriEntiContributiVersati);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 85, "CB", rigo.AltriEntiswAltriContributi);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 86, "VN", rigo.AltriEntiImportoAltriContributi);

							// INAIL fields 91 to 96 close the DC fields. They use N11 for the
							// position number and D4 for the two dates; these formats also appear
							// only here.
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 91, "AN", rigo.INAILQualifica);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 92, "N11", rigo.INAILPAT);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 93, "D4", rigo.INAILDataInizio);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 94, "D4", rigo.INAILDataIFine);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 95, "AN", rigo.INAILCodiceComune);
							infofloppy("DC", azienda.CodiceFiscale, progressivoSostituto, unica, 96, "CB", rigo.INAILPersonaleViaggiante);

							//SEZIONE T.F.R 2016
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 801, "VP", rigo.TFRSommeAnno);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 802, "VP", rigo.TFRAccontiAnno);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 803, "VP", rigo.TFRDetrazioniAnno);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 804, "VP", rigo.TFRRitenuteAnno);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 805, "VP", rigo.TFRRitenuteSospeseAnno);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 806, "VP", rigo.TFRRitenuteAnniPrecedenti);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 807, "VP", rigo.TFRRitenuteAnniPrecedentiSospese);
							// 808 passes a percentage with format PC. Percentages elsewhere in DF
							// (823, 838, 847, 860, 891, 917, 920) use the same code.
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 808, "PC", rigo.TFRQuoteSpettanti2122);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 809, "VP", rigo.TFRAccantonamentoAl2000);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 810, "VP", rigo.TFRAccantonamentoDal2001);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 811, "VP", rigo.TFRVersatoAlFondoAl2000);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 812, "VP", rigo.TFRVersatoAlFondoDal2001);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 813, "VP", rigo.TFRVersatoAlFondoDal2007);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 814, "DT", rigo.TFRDataInizioRapportoLavoro);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 815, "DT", rigo.TFRDataCessazioneRapportoLavoro);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 816, "VP", rigo.TFRQuotaEccedente);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 817, "NP", rigo.TFRGiorniSospensione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 818, "CB", rigo.TFRswTempoDeterminato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 819, "CF", rigo.TFRCodiceFiscaleOperazioniStraordinarie);
							// The years and months of a duration travel as an A/B pair under one
							// number. "A20" carries years with NP and "B20" months with N2,
							// standing for 820, and 821 and 822 follow the same way. Numbering
							// then resumes at 823.
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A20", "NP", rigo.TFRAnniCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B20", "N2", rigo.TFRMesiCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A21", "NP", rigo.TFRAnnoConvenzionale);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B21", "N2", rigo.TFRMesiConvenzionale);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A22", "NP", rigo.TFRAnniPartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B22", "N2", rigo.TFRMesiPartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 823, "PC", rigo.TFRPercentualePartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 824, "VP", rigo.TFRIndennitaEquipollenteErogata);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 825, "AN", rigo.TFRTitoloIndennitaEquipollenteErogata);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 826, "NP", rigo.TFRIndennitaEquipollenteRata);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 827, "NP", rigo.TFRIndennitaEquipollenteTipoRata);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 828, "VP", rigo.TFRIndennitaEquipollenteAnniPrecedenti);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 829, "DA", rigo.TFRIndennitaEquipollAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 830, "VP", rigo.TFRAltreIndennitaErogate);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 831, "AN", rigo.TFRAltreIndennitaErogateTitolo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 832, "VP", rigo.TFRAltreIndennitaErogateAnniPrecedenti);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 833, "DA", rigo.TFRAltreIndennitaAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 834, "CF", rigo.TFRAltreIndennitaCodFiscaleSostituto);
							// "A35" to "B37" stand for 835 to 837, each a years/months pair of the
							// equivalent-indemnity block up to 2000, and numbering resumes at 838.
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A35", "NP", rigo.TFR2000IndEquipAnniCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B35", "N2", rigo.TFR2000IndEquipMesiCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A36", "NP", rigo.TFR2000IndEquipAnniConvenzionali);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B36", "N2", rigo.TFR2000IndEquipMesiConvenzionali);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A37", "NP", rigo.TFR2000IndEquipAnniPartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B37", "N2", rigo.TFR2000IndEquipMesiiPartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 838, "PC", rigo.TFR2000IndEquipPercentualePartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 839, "VP", rigo.TFR2000IndEquipAmmontareMaturato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 840, "VP", rigo.TFR2000IndEquipAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 841, "AN", rigo.TFR2000IndEquipAmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 842, "NP", rigo.TFR2000IndEquipRata);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 843, "NP", rigo.TFR2000IndEquipTipoRata);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 844, "VP", rigo.TFR2000IndEquipAmmontareErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 845, "DA", rigo.TFR2000IndEquipAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 846, "VP", rigo.TFR2000IndEquipAmmontareDestinatoAFondo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 847, "PC", rigo.TFR2000IndEquiPercentualeDestinatoAFondo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 848, "VP", rigo.TFR2000IndEquipRiduzioniFondo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 849, "VP", rigo.TFR2000AltreIndenAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 850, "AN", rigo.TFR2000AltreIndenAmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 851, "VP", rigo.TFR2000AltreIndenAmmontErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 852, "DA", rigo.TFR2000AltreIndenAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 853, "CF", rigo.TFR2000AltreIndenCodFiscSostituto);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 854, "CB", rigo.TFR2001DatoreLavoro);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 855, "CB", rigo.TFR2001FondoTesoreria);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 856, "CF", rigo.TFR2001CFDatoreLavoro);
							// "A57" to "B59" stand for 857 to 859, the same three duration pairs
							// for the block from 2001, and numbering resumes at 860.
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A57", "NP", rigo.TFR2001IndEquipAnniCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B57", "N2", rigo.TFR2001IndEquipMesiCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A58", "NP", rigo.TFR2001IndEquipAnniConvenzionali);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B58", "N2", rigo.TFR2001IndEquipMesiiConvenzionali);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A59", "NP", rigo.TFR2001IndEquipAnniPartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B59", "N2", rigo.TFR2001IndEquipMesiPartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 860, "PC", rigo.TFR2001IndEquipPercentualePartTime);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 861, "VP", rigo.TFR2001IndEquipImportoMaturato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 862, "VP", rigo.TFR2001IndEquipAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 863, "AN", rigo.TFR2001IndEquipAmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 864, "NP", rigo.TFR2001IndEquipAmmontareErogRata);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 865, "NP", rigo.TFR2001IndEquipAmmontareErogTipoRata);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 866, "VP", rigo.TFR2001IndEquipAmmontErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 867, "DA", rigo.TFR2001IndEquipAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 868, "VP", rigo.TFR2001IndEquipAmmontareDestinatoFondo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 869, "VP", rigo.TFR2001AltreIndenAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 870, "AN", rigo.TFR2001AltreIndenAmmontareErogatoTitoli);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 871, "VP", rigo.TFR2001AltreIndenAmmontarErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 872, "DA", rigo.TFR2001AltreIndenAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 873, "CF", rigo.TFR2001IncentivoEsodoCodFiscSostituto);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 874, "N1", rigo.FormaCapitaleNaturaIscritto);
							// "A75" and "B75" stand for 875, the contribution years and months of
							// the capital-form block, between 874 and 876.
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A75", "NP", rigo.FormaCapitaleAnniContribuzione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B75", "N2", rigo.FormaCapitaleMesiContribuzione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 876, "VP", rigo.FormaCapitaleAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 877, "AN", rigo.FormaCapitaleAmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 878, "VP", rigo.FormaCapitaleAmmontareErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 879, "DA", rigo.FormaCapitaleAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 880, "CF", rigo.FormaCapitaleCodiceFiscaleSostituto);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 881, "NP", rigo.FormaCapitaleCasella478);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 882, "NP", rigo.FormaCapitaleTFRDestinatoFondo);
							// "A83" and "B83" stand for 883, the same pair for the capital-form
							// block from 2001, between 882 and 884.
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A83", "NP", rigo.FormaCapitale2001AnniContribuzione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B83", "N2", rigo.FormaCapitale2001MesiContribuzione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 884, "VP", rigo.FormaCapitale2001AmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 885, "AN", rigo.FormaCapitale2001AmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 886, "VP", rigo.FormaCapitale2001AmmontErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 887, "DA", rigo.FormaCapitale2001AnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 888, "VP", rigo.FormaCapitale2001RedditiGiaAssoggettati);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 889, "CB", rigo.FormaCapitale2001VecchiIscritti);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 890, "VP", rigo.FormaCapitaleRetribuzioneBiennio);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 891, "PC", rigo.FormaCapitaleAliquota);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 892, "VP", rigo.TFRRapportiCessatiErogazione);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 893, "VP", rigo.TFRRapportiCessatiTotaleImponibile);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 894, "VP", rigo.TFRDatiRiepilogativiRedditoRiferimento);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 895, "CB", rigo.TFRDatiRiepilogativiVedereIstruzioni);
							// "A96"/"B96" and "A97"/"B97" stand for 896 and 897. Unlike the
							// duration pairs, each pairs a rate (PC) with a clause (AN).
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A96", "PC", rigo.TFRDatiRiepilogativiAliquota1);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B96", "AN", rigo.TFRDatiRiepilogativiClausola1);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "A97", "PC", rigo.TFRDatiRiepilogativiAliquota2);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, "B97", "AN", rigo.TFRDatiRiepilogativiClausola2);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 898, "VP", rigo.TFRDatiRiepilogativiRiduzioni);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 899, "VP", rigo.TFRDatiRiepilogativiTotaleImponibile);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 900, "VP", rigo.TFRDatiRiepilogativiImpostaComplessiva);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 901, "VP", rigo.TFRDatiRiepilogativiDetrazioniImposta);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 902, "VP", rigo.TFRDatiRiepilogativiDetrazioni200308);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 903, "VP", rigo.TFRDatiRiepilogativiRitenuteAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 904, "VP", rigo.TFRDatiRiepilogativiRitenAnniPrecSospese);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 905, "VP", rigo.TFRDatiRiepilogativiRitenute);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 906, "VP", rigo.TFRDatiRiepilogativiRitenuteSospese);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 907, "VP", rigo.TFRDatiRiepilogativiImportoTassOrdinaria);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 908, "VP", rigo.TFRDatiRiepilogativiTassOrdAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 909, "VP", rigo.TFRDatiRiepilogativiCompensaz332003);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 910, "VP", rigo.TFRDatiRiepilogativiCompensazPost2007);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 911, "VP", rigo.TFRDatiRiepilogativiRivalAssoggettate);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 912, "AN", rigo.DetassazioneTFSCodDetr);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 913, "VP", rigo.DetassazioneTFSAnno);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 914, "VP", rigo.DetassazioneTFSTotale);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 915, "CF", rigo.CodiceFiscaleDipendenteDeceduto);
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 916, "CF", rigo.CodiceFiscaleAventeDiritto);
                            infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 917, "PC", rigo.QuotaSpettanteIndennitaErogate);
							// The DF fields end at 920; numbers 918 and 919 are not produced.
							infofloppy("DF", azienda.CodiceFiscale, progressivoSostituto, unica, 920, "PC", rigo.ImpostaSostitutivaSaldo);

							// Annotation codes are written only while handling detail row 1 of the
							// header. A header with no row numbered 1 gets no DN fields, and a
							// header with several rows gets them once.
							if (rigo.Rigo == 1) {
								int annorigo = 1;
								// Codes are taken in the order cods holds them for this header,
								// with no sorting, and numbered from DN field 1 upward.
								foreach (DichiarazioniAnnuali.Model.Annotazioni770 riga57 in cods.Where(x => x.IdTestata == testata.Id)) {
									// annorigo stops advancing at 44, so at most 43 codes are
									// written. Example: 45 codes fill fields 1 to 43, and the last
									// two are passed over without any error.
									if (annorigo < 44) {
										infofloppy("DN", azienda.CodiceFiscale, progressivoSostituto, unica, annorigo, "AN", riga57.Codice);
										annorigo++;
									}
								}
							}

							// scrivirecord is called once per detail row, after every field of the
							// row has been added, and receives the class-level recorddati together
							// with the output stream.
							scrivirecord(file770, recorddati);
							// Clearing both fields right after the write leaves no row marked as
							// current once this row is on file.
							rigoattuale = null;
							progressivoattuale = null;
						}

					}
				}
			}
		}

    }
}
