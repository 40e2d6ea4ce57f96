/*
 * Writes the per-recipient detail of an annual CU telematic file for one company. It loads header,
 * row and annotation data for AnnoRedditi from provider, walks the headers in Progressivo order,
 * and writes a D record for each selected header through FileTelematicoCURigoD. Unless an idld
 * list is given with rectification code "A", each row of that header then gets a G heading from
 * intestarigocu. That is followed by a long series of DB, DC and DF field calls through
 * infofloppy, plus DN calls for row 1, and the row is written to file770 by scrivirecord. The
 * members rigoattuale and progressivoattuale hold the current row and header number from the G
 * heading until the write, and are reset to null afterwards. StringaStampa receives a progress
 * text once per selected header.
 */
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;

using Microsoft.Win32;

using Controlli;
using ControlliTelematici;
using GestioneAnagrafica.Model;
using Libreria;
using DichiarazioniAnnuali.Model;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    /// <summary>
    /// The row loop below keeps rigoattuale and progressivoattuale in members of the class rather
    /// than in locals, and reads recorddati the same way, so two exports running at once on one
    /// instance would mix their row state.
    /// </summary>
    public class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Returns nothing; output goes through the helpers it calls and through file770, which is
        /// only handed to scrivirecord and is neither opened nor closed here, so the caller owns
        /// its lifetime. When idld is null every header for the year is exported. When idld is an
        /// empty collection no header passes the filter and nothing is written. Otherwise only
        /// headers whose Id equals some InfoCud.IdTestata are exported. datafirmasostituto is
        /// forwarded unchanged to each D record.
        /// </summary>
        private void FileTelematicoCULD2016(Aziende azienda, StreamWriter file770, Nullable<DateTime> datafirmasostituto, ObservableCollection<InfoCud> idld = null)
        {
            ObservableCollection<Ldtestata770> dstestata = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> dsdettaglio = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> dsannotazioni = new ObservableCollection<Annotazioni770>();
            // The three out collections receive every header, row and annotation the provider
            // returns for this company and AnnoRedditi; the two null arguments are passed as they
            // are. Rows and annotations are matched to their header later by IdTestata, so a row
            // whose IdTestata matches no header is never written.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out dstestata, out dsdettaglio, out dsannotazioni);
            // Reassigned for every selected header; after the loop it refers to the recipient of
            // the last header exported.
            PercipienteStampa percipientestampa = null;
            // The company's own data is read once, before the loop, with azienda.Id and
            // annoredditi, and the same object is passed to every D record.
            AziendaStampa aziendadati = provider.GetDatiAnagraficiAzienda(azienda.Id, annoredditi);
            ObservableCollection<int?> id_estint = new ObservableCollection<int?>(dstestata.Select(x => x.IdEstinto).Distinct());
            // Headers are visited in ascending Progressivo, so D records and their rows come out
            // in that order; Enumerable.OrderBy is stable, so two headers with equal Progressivo
            // keep the order the provider gave. For example headers arriving as 3, 1, 2 are
            // written as 1, 2, 3.
            foreach (Ldtestata770 testata in dstestata.OrderBy(x => x.Progressivo))
            {
                // The filter is a linear search of idld for each header, so its cost grows with
                // the number of headers times the number of entries. Because of the short-circuit,
                // idld is never searched when it is null.
                if (idld == null || idld.FirstOrDefault(x => x.IdTestata == testata.Id) != null)
                {
                    // codent is the header's Progressivo and is the third argument of every
                    // infofloppy call for this header; intestarigocu and FileTelematicoCURigoD
                    // receive the same number through testata.Progressivo, so all three helpers
                    // see one progressive per recipient.
                    int codent = testata.Progressivo;
                    // Recipient data is fetched once per selected header with IdAnagrafica and
                    // AnnoRedditi; the result must not be null, because the next line reads its
                    // RagionprineVane.
                    percipientestampa = provider.GetDatiAnagraficiPercipiente(testata.IdAnagrafica, AnnoRedditi);
                    // The text joins the company's and the recipient's RagionprineVane with spaces
                    // and is replaced for each header, so after the loop it holds the names of the
                    // last exported header.
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipientestampa.RagionprineVane;
                    // ProgressivoEntratel is passed only when an idld list was given and the
                    // rectification code differs from "R". Traces: idld null uses the second call
                    // whatever TipoRettificaCU holds; idld set with code "A" uses the first call;
                    // idld set with code "R" uses the second. TipoRettificaCU is read only when
                    // idld is not null, here and in the row check below.
                    if (idld != null && TipoRettificaCU.Codice != "R")
                    {
                        // infoCud cannot be null here: this branch runs only when idld is not
                        // null, and the header filter above already found a matching entry. If
                        // idld holds two entries with the same IdTestata, the first one supplies
                        // ProgressivoEntratel.
                        InfoCud infoCud = idld.FirstOrDefault(x => x.IdTestata == testata.Id);
                        // Both calls pass null as the fourth argument and testata.Progressivo as
                        // the sixth; they differ only in the trailing ProgressivoEntratel
                        // argument.
                        FileTelematicoCURigoD(azienda, percipientestampa, testata, null, aziendadati, testata.Progressivo, datafirmasostituto, infoCud.ProgressivoEntratel);
                    }
                    else
                    {
                        FileTelematicoCURigoD(azienda, percipientestampa, testata, null, aziendadati, testata.Progressivo, datafirmasostituto);
                    }
                    // Rows are skipped only when an idld list is given and the code is "A"; each
                    // selected header then yields just its D record. A null idld, code "R" or any
                    // other code writes the rows. Summing up: "A" gives a D record with
                    // ProgressivoEntratel and no rows, "R" gives a D record without it plus rows,
                    // and any other code gives both the extra argument and the rows.
                    if (idld == null || TipoRettificaCU.Codice != "A")
                    {
                        // Only rows belonging to this header are written, in ascending Rigo order.
                        // A header with no rows produces only bridator D record.
                        foreach (Lddettaglio770 dettaglio in dsdettaglio.Where(x => x.IdTestata == testata.Id).OrderBy(x => x.Rigo))
                        {
                            //record G
                            intestarigocu("G", azienda.CodiceFiscale, dettaglio.Rigo, testata.Progressivo, null, null);
                            // Both values are set after the G heading and stay set while every
                            // field call of this row runs. They are cleared only after
                            // scrivirecord, so an exception thrown in between leaves them holding
                            // this row's values.
                            rigoattuale = dettaglio.Rigo;
                            progressivoattuale = testata.Progressivo;
                            //record B
                            const int modello = 1;
                            // The DB calls up to field 572 pass the same first four arguments:
                            // "DB", the company's CodiceFiscale, codent and modello. Only the
                            // field number, its tag and the row value change from line to line.
                            // Fields 1 to 11 come first and the next call resumes at 21, so DB
                            // fields 12 to 20 of this module are never passed here.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 1, "VP", dettaglio.RedditiDetrazioni);//trattamenti di famiglia varie
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 2, "VP", dettaglio.RedditiDetrazioniTempoDeterminato);//trattamenti di familgia tempo determinato
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 3, "VP", dettaglio.RedditiPensione);//trattamenti pensione
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 4, "VP", dettaglio.RedditiAssimilati);//redditi assimilati
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 5, "VP", dettaglio.AssegniConiuge);//assegni XXX coniuge
                            // Neighbouring fields take different tags: 6 and 7 use N3, 8 and 9 use
                            // DT, while the amounts before them use VP. The tag is bound to each
                            // call, not derived from the number, so a value moved to another field
                            // number must take its tag along.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 6, "N3", dettaglio.GiorniDetrazioni);//giorni corrisposti trattamenti
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 7, "N3", dettaglio.GiorniPensione);//giorni corrisposti trattamenti pensione
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 8, "DT", dettaglio.DataInizioRapportoLavoro);//data inizio rapporto
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 9, "DT", dettaglio.DataFineRapportoLavoro);//DATA CESSAZIONE     
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 10, "CB", dettaglio.swInForza3112);//IN FORZA AL 31.12
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 11, "N1", dettaglio.swPeriodiParticolari);
                            // Fields 21 to 36 are one unbroken run of sixteen VP values. Each
                            // value is passed straight from the row; this method does no
                            // arithmetic, rounding or sign handling on any amount it forwards.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 21, "VP", dettaglio.RitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 22, "VP", dettaglio.AddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 23, "VP", dettaglio.AddizionaleRegionaleAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 24, "VP", dettaglio.AddizionaleRegionaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 25, "VP", dettaglio.AddizionaleComunaleSaldoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 26, "VP", dettaglio.AddizionaleComunaleAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 27, "VP", dettaglio.AddizionaleComunaleSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 28, "VP", dettaglio.AddizionaleComunaleRapportiCessati);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 29, "VP", dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 30, "VP", dettaglio.RitenuteIrpefSospese);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 31, "VP", dettaglio.AddizionaleRegionaleSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 32, "VP", dettaglio.AddizionaleRegionaleSospesaPerTrattenute);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 33, "VP", dettaglio.AddizionaleComunaleSospesaAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 34, "VP", dettaglio.AddizionaleComunaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 35, "VP", dettaglio.AddizionaleComunaleSospesaTratSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 36, "VP", dettaglio.AddizionaleComunaleSospesaTratAcconto);
                            // From here the field numbers jump in blocks (51, 61, 71, ...). Field
                            // numbers are fixed positions in the record, so each line keeps bridator
                            // own number even when others are not used.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 51, "AN", dettaglio.AssistenzaFiscaleEsitoConguagli);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 52, "CB", dettaglio.AssistenzaFiscaleswDiretta);
                            // Fields 61 to 64 start the run of blocks that the spouse section
                            // repeats further down with 200 added to each field number.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 61, "VP", dettaglio.SaldoIrpefAPDichImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 62, "VP", dettaglio.SaldoIrpefAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 63, "VP", dettaglio.SaldoIrpefAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 64, "VP", dettaglio.SaldoIrpefAPDichNonRimborsato);
                            // Field 75 closes its block with N2 instead of VP; its twin in the
                            // spouse section, 275, carries the same N2 tag, so the +200 mirroring
                            // extends to the tags as well.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 71, "VP", dettaglio.AddRegionaleAPDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 72, "VP", dettaglio.AddRegionaleAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 73, "VP", dettaglio.AddRegionaleAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 74, "VP", dettaglio.AddRegionaleAPDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 75, "N2", dettaglio.AddRegionaleAPDichCodiceRegione);
                            // Block 81 to 85 ends with an AN value, matched by AN at 285 in the
                            // spouse section.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 81, "VP", dettaglio.SaldoAddComunAPDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 82, "VP", dettaglio.SaldoAddComunAPDichImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 83, "VP", dettaglio.SaldoAddComunAPDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 84, "VP", dettaglio.SaldoAddComunAPDichNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 85, "AN", dettaglio.SaldoAddComunAPDichCodiceComune);
                            // Fields 91 to 94 are four VP amounts, mirrored at 291 to 294.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 91, "VP", dettaglio.CedolareDichiaranteImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 92, "VP", dettaglio.CedolareDichiaranteImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 93, "VP", dettaglio.CedolareSeccaDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 94, "VP", dettaglio.CedolareSeccaDichNonRimborsato);
                            // In the 100s only 101, 102, 106 and 107 are passed, so 103 to 105 and
                            // 108 to 110 are left out; the spouse section leaves the same gaps,
                            // using 301, 302, 306 and 307.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 101, "VP", dettaglio.ImpSostPremiProdDichImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 102, "VP", dettaglio.ImpostaSostPremiDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 106, "VP", dettaglio.ContribSolidDichiaranteImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 107, "VP", dettaglio.ContribSolidDichNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 111, "VP", dettaglio.AccontoTassSepDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 112, "VP", dettaglio.AccontoTassSeparataDichNonTrattenuto);
                            // Block 121 to 128 mixes tags: VP at 121, 122, 124, 126 and 127, CB at
                            // 123 and 128, AN at 125. The spouse block 321 to 328 repeats exactly
                            // this tag order.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 121, "VP", dettaglio.PrimoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 122, "VP", dettaglio.SecondoAccontoIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 123, "CB", dettaglio.swMinorAccontoIrpefDichiarante);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 124, "VP", dettaglio.AccontoAddizComDichImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 125, "AN", dettaglio.AccontoAddizComDichCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 126, "VP", dettaglio.CedolareSeccaPrimaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 127, "VP", dettaglio.CedolareSeccaSecondaRataAcconto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 128, "CB", dettaglio.swMinorAccontoCedolareDichiarante);
                            // Fields 131 to 133 are the last declarant block with a spouse twin,
                            // at 331 to 333.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 131, "VP", dettaglio.AccontiSospesi);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 132, "VP", dettaglio.AccontoAddizionaleComunaleSospeso);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 133, "VP", dettaglio.CedolareSeccaAccontiSospesi);
                            // Fields 141 to 167 come as a run of three, another run of three and a
                            // run of seven, and none of them is repeated with 200 added; the
                            // spouse section ends at 333, and the next calls after it are the code
                            // and amount pairs starting at 341.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 141, "VP", dettaglio.InteressiRateazioneErario);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 142, "VP", dettaglio.InteressiRateazioneRegione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 143, "VP", dettaglio.InteressiRateazioneComune);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 151, "VP", dettaglio.InteressiRettificaErario);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 152, "VP", dettaglio.InteressiRettificaRegione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 153, "VP", dettaglio.InteressiRettificaComune);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 161, "VP", dettaglio.AssistenzaFiscaleSospesaSaldo);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 162, "VP", dettaglio.AssistenzaFiscaleSospesaRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 163, "VP", dettaglio.AssistenzaFiscaleSospesaComunale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 164, "VP", dettaglio.AssistenzaFiscaleSospesaTassazioneSep);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 165, "VP", dettaglio.ImpostaSostitutiva);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 166, "VP", dettaglio.AssistenzaFiscaleSospesaCedolareLocaz);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 167, "VP", dettaglio.AssistenzaFiscaleSospesaContribSolid);
                            // Fields 261 to 333 repeat the layout of 61 to 133 with 200 added, and
                            // most property names carry Coniuge where the declarant ones carry
                            // Dich. Worked example: field 64 passes SaldoIrpefAPDichNonRimborsato
                            // and field 264 passes SaldoIrpefAPConiugeNonRimborsato; field 75
                            // passes AddRegionaleAPDichCodiceRegione and field 275 passes
                            // AddRegionaleAPConiugeCodiceRegione, both with N2.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 261, "VP", dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 262, "VP", dettaglio.SaldoIrpefAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 263, "VP", dettaglio.SaldoIrpefAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 264, "VP", dettaglio.SaldoIrpefAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 271, "VP", dettaglio.AddRegionaleAPConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 272, "VP", dettaglio.AddRegionaleAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 273, "VP", dettaglio.AddRegionaleAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 274, "VP", dettaglio.AddRegionaleAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 275, "N2", dettaglio.AddRegionaleAPConiugeCodiceRegione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 281, "VP", dettaglio.SaldoAddComunAPConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 282, "VP", dettaglio.SaldoAddComunAPConiugeImportoRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 283, "VP", dettaglio.SaldoAddComunAPConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 284, "VP", dettaglio.SaldoAddComunAPConiugeNonRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 285, "AN", dettaglio.SaldoAddComunAPConiugeCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 291, "VP", dettaglio.CedolareConiugeImpostaTrat);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 292, "VP", dettaglio.CedolareSeccaConiugeImpRimborsato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 293, "VP", dettaglio.CedolareSeccaConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 294, "VP", dettaglio.CedolareSeccaConiugeNonRimborsato);
                            // As on the declarant side, only 301, 302, 306 and 307 are passed in
                            // this stretch, each 200 above 101, 102, 106 and 107.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 301, "VP", dettaglio.ImpSostPremiProdConiugeImportoTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 302, "VP", dettaglio.ImpostaSostPremiConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 306, "VP", dettaglio.ContribSolidConiugeImpTratt);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 307, "VP", dettaglio.ContribSolidConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 311, "VP", dettaglio.AccontoTassSepConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 312, "VP", dettaglio.AccontoTassSeparataConiugeNonTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 321, "VP", dettaglio.PrimoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 322, "VP", dettaglio.SecondoAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 323, "CB", dettaglio.swMinorAccontoIrpefConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 324, "VP", dettaglio.AccontoAddizComConiugeImpostaTrattenuta);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 325, "AN", dettaglio.AccontoAddizComConiugeCodiceComune);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 326, "VP", dettaglio.CedolareSeccaPrimaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 327, "VP", dettaglio.CedolareSeccaSecondaRataAccontoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 328, "CB", dettaglio.swMinorAccontoCedolareConiuge);
                            // Fields 331 to 333 close the mirrored spouse section.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 331, "VP", dettaglio.AccontiSospesiConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 332, "VP", dettaglio.AccontoAddizionaleComunaleSospesoConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 333, "VP", dettaglio.CedolareSeccaAccontiSospesiConiuge);
                            // Deduction codes and amounts alternate in pairs (341/342 up to
                            // 351/352): odd fields carry the NP code and the following even field
                            // carries bridator VP amount. Keeping the pairing matters if a pair is
                            // added or moved.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 341, "NP", dettaglio.CodiceOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 342, "VP", dettaglio.ImportoOnere1);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 343, "NP", dettaglio.CodiceOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 344, "VP", dettaglio.ImportoOnere2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 345, "NP", dettaglio.CodiceOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 346, "VP", dettaglio.ImportoOnere3);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 347, "NP", dettaglio.CodiceOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 348, "VP", dettaglio.ImportoOnere4);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 349, "NP", dettaglio.CodiceOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 350, "VP", dettaglio.ImportoOnere5);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 351, "NP", dettaglio.CodiceOnere6);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 352, "VP", dettaglio.ImportoOnere6);
                            // Fields 361 to 378 run without a gap. Field 373 passes the row's
                            // TotaleDetrazioni as stored, not a sum of 362 to 372 worked out here,
                            // so changing one of those items does not change the total written.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 361, "VP", dettaglio.ImpostaLorda);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 362, "VP", dettaglio.DetrazioniFamiliari);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 363, "VP", dettaglio.DetrazioniFamiglieNumerose);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 364, "VP", dettaglio.CreditoFamiglieNumerose);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 365, "VP", dettaglio.CreditoFamiglieNumeroseNonRiconosciuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 366, "VP", dettaglio.CreditoFamiglieNumeroseRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 367, "VP", dettaglio.DetrazioniLavoroDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 368, "VP", dettaglio.DetrazioniOneri);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 369, "VP", dettaglio.DetrazioniCanoniLocazione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 370, "VP", dettaglio.CreditoPerCanoni);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 371, "VP", dettaglio.CreditoPerCanoniNonRiconosciuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 372, "VP", dettaglio.CreditoPerCanoniRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 373, "VP", dettaglio.TotaleDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 374, "VP", dettaglio.CreditoImpostaEstero);
                            // Fields 375 and 376 break the VP run with N3 and DA tags, then 377
                            // and 378 return to VP; 379 to 390 are not passed.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 375, "N3", dettaglio.CodiceEstero);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 376, "DA", dettaglio.AnnoRedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 377, "VP", dettaglio.RedditoEstero);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 378, "VP", dettaglio.ImpostaEstero);
                            // Fields 391 to 394 and 395 to 397 form two groups that each start
                            // with an N1 value followed by VP amounts; 398 is not passed and 399
                            // takes a CF value.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 391, "N1", dettaglio.CodiceBonus);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 392, "VP", dettaglio.BonusErogato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 393, "VP", dettaglio.BonusNonErogato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 394, "VP", dettaglio.BonusRecuperato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 395, "N1", dettaglio.CodiceBonusAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 396, "VP", dettaglio.BonusErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 397, "VP", dettaglio.BonusNonErogatoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 399, "CF", dettaglio.CodiceFiscaleBonusAltro);
                            // Fields 411 to 427 run without a gap; 411 and 420 take NP, 415 takes
                            // DT, and 424 to 427 are four CF values.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 411, "NP", dettaglio.PrevidenzaComplementare);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 412, "VP", dettaglio.ContibutiPrevCompEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 413, "VP", dettaglio.ContibutiPrevCompNonEsclPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 414, "VP", dettaglio.TFRDestinatoAFondo);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 415, "DT", dettaglio.DataIscrizioneFondo);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 416, "VP", dettaglio.ContibutiPrevCompPrimaOccupazAnno);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 417, "VP", dettaglio.ContibutiPrevCompEccedenti);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 418, "VP", dettaglio.ContibutiPrevCompPrimaOccupazTotale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 419, "VP", dettaglio.Differenziale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 420, "NP", dettaglio.AnniResidui);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 421, "VP", dettaglio.PrevCompFamiliariACarico);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 422, "VP", dettaglio.PrevCompFamiliariACaricoDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 423, "VP", dettaglio.PrevCompFamiliariACaricoNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 424, "CF", dettaglio.CodiceFiscFamiliareACarico);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 425, "CF", dettaglio.PrevidenzaCompCodiceFiscale1);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 426, "CF", dettaglio.PrevidenzaCompCodiceFiscale2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 427, "CF", dettaglio.PrevidenzaCompCodiceFiscale3);
                            // In 431 to 444 the pairs 432/433, 434/435 and 436/437 follow the same
                            // code-then-amount scheme as 341 to 352, but here the NP codes sit on
                            // even numbers and the VP amounts on odd ones.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 431, "VP", dettaglio.TotaleOneriEsclusiPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 432, "NP", dettaglio.CodiceOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 433, "VP", dettaglio.ImportoOnereDeducibile1);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 434, "NP", dettaglio.CodiceOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 435, "VP", dettaglio.ImportoOnereDeducibile2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 436, "NP", dettaglio.CodiceOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 437, "VP", dettaglio.ImportoOnereDeducibile3);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 438, "VP", dettaglio.OneriDeducibiliSommeRestituite);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 439, "VP", dettaglio.OneriDeducibiliResiduoAnnoPrecedente);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 440, "VP", dettaglio.TotaleOneriNoEsclusiPunti1e2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 441, "NP", dettaglio.ContributiEntiAssistenzialiDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 442, "VP", dettaglio.ContributiEntiAssistenzialiNonDedotti);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 443, "CF", dettaglio.CodiceFiscaleEnti);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 444, "CB", dettaglio.AssicurazioniSanitarie);
                            // Fields 451 to 462 run without a gap, 463 and 464 are not passed, and
                            // numbering resumes at 465.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 451, "VP", dettaglio.ContributoSolidarieta);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 452, "VP", dettaglio.ContributoSolidarietaSospeso);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 453, "VP", dettaglio.ContrTrattPensRedditoNetto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 454, "VP", dettaglio.ContrTrattPensTrattenuto);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 455, "VP", dettaglio.ContrTrattPensFrontalieri);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 456, "VP", dettaglio.RedditiFrontalieriTD);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 457, "VP", dettaglio.CampioneLavoroDipendente);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 458, "VP", dettaglio.CampioneLavoroDipendenteTD);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 459, "VP", dettaglio.CampionePensione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 460, "N3", dettaglio.GiorniMarittimi);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 461, "VP", dettaglio.AltriRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 462, "VP", dettaglio.AbitazionePrincipale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 465, "N3", dettaglio.PeriodoPensione);
                            // 466/467 and 468/469 are two more code and amount pairs, each an NP
                            // code followed by a VP amount.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 466, "NP", dettaglio.RedditiEsentiCodice);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 467, "VP", dettaglio.RedditiEsenti);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 468, "NP", dettaglio.RedditiEsentiCodice2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 469, "VP", dettaglio.RedditiEsenti2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 470, "DA", dettaglio.AnnoBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 471, "NP", dettaglio.EccedenzaBonusStockOption);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 472, "VP", dettaglio.IrpefPost2802AnnoPrec);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 473, "VP", dettaglio.IrpefPost2802);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 474, "VP", dettaglio.IrpefDaVersare);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 475, "CB", dettaglio.ApplicazioneMaggioreRitenuta);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 476, "AN", dettaglio.CasiParticolari);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 477, "VP", dettaglio.AltriDatiQuotaTFR);
                            // The block 481 to 492 passes field 489 as two string identifiers,
                            // "A89" and "B89", placed between 488 and 490 in the call order.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 481, "VP", dettaglio.TitoloImpostaTotaleRedditi);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 482, "VP", dettaglio.TitoloImpostaTotaleRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 483, "VP", dettaglio.TitoloImpostaTotaleIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 484, "NP", dettaglio.TitoloImpostaCausale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 485, "VP", dettaglio.TitoloImpostaRedditiAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 486, "AN", dettaglio.TitoloImpostaTitolo);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 487, "VP", dettaglio.TitoloImpostaRitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 488, "VP", dettaglio.TitoloImpostaRitenuteSospeseAltro);
                            // Here the field identifier is a string rather than an int, so
                            // infofloppy is called with a different argument type. The string is
                            // an A or B followed by the last two digits of the position it
                            // replaces, and the scheme recurs as "A07" in the family modules,
                            // "A19" in DC and several A/B pairs in DF. The literal is not
                            // computed, so it must be typed exactly.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, "A89", "VP", dettaglio.TitoloImpostaAnniPartecipazione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, "B89", "VP", dettaglio.TitoloImpostaMesiPartecipazione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 490, "PC", dettaglio.TitoloImpostaAliquota);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 491, "VP", dettaglio.TitoloImpostaAnticReintegrate);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 492, "CF", dettaglio.TitoloImpostaCodiceFiscale);
                            // Fields 496 to 501 are six VP values; 561 to 566 later pass the
                            // matching Altro properties with 65 added, for example 498
                            // LSURitenuteIrpef and 563 LSURitenuteIrpefAltro.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 496, "VP", dettaglio.LSUQuotaEsente);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 497, "VP", dettaglio.LSUQuotaImponibile);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 498, "VP", dettaglio.LSURitenuteIrpef);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 499, "VP", dettaglio.LSUAddizionaleRegionale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 500, "VP", dettaglio.LSUIrpefSospesa);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 501, "VP", dettaglio.LSUAddizionaleRegionaleSospesa);
                            // Fields 511 to 522 run without a gap, all with VP except 515, which
                            // takes DA.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 511, "VP", dettaglio.TassSeparataCompensiDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 512, "VP", dettaglio.TassSeparataCompensiNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 513, "VP", dettaglio.TassSeparataRitenute);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 514, "VP", dettaglio.TassSeparataRitenuteSospese);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 515, "DA", dettaglio.TassSeparataAnnoSuccessione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 516, "VP", dettaglio.TassSeparataCompensiAltroDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 517, "VP", dettaglio.TassSeparataCompensiAltroNoDetrazioni);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 518, "VP", dettaglio.TassSeparataRitentuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 519, "VP", dettaglio.TassSeparataRitentuteAltroSospese);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 520, "VP", dettaglio.TassSeparataDetrazioniAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 521, "VP", dettaglio.TassSeparataPeriodoImpostaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 522, "VP", dettaglio.TassSeparataCodiceFiscaleAltro);
                            // Within 531 to 554, field 536 is the only CF value and 537 the only
                            // N1; every other call in that range uses VP.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 531, "VP", dettaglio.RedditoCompresoPunto1);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 532, "VP", dettaglio.RedditoCompresoPunto2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 533, "VP", dettaglio.RedditoCompresoPunto3);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 534, "VP", dettaglio.RedditoCompresoPunto4);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 535, "VP", dettaglio.RedditoCompresoPunto5);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 536, "CF", dettaglio.CodiceFiscaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 537, "N1", dettaglio.TipoPassaggio);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 538, "VP", dettaglio.RedditoConguagliato);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 539, "VP", dettaglio.RedditoConguagliato2);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 540, "VP", dettaglio.RedditoConguagliato3);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 541, "VP", dettaglio.RedditoConguagliato4);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 542, "VP", dettaglio.RedditoConguagliato5);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 543, "VP", dettaglio.RitenuteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 544, "VP", dettaglio.AddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 545, "VP", dettaglio.AddizionaleComunaleAccontoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 546, "VP", dettaglio.AddizionaleComunaleSaldoAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 547, "VP", dettaglio.RitenuteSospeseAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 548, "VP", dettaglio.AddizionaleRegionaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 549, "VP", dettaglio.AddizionaleComunaleAccontoSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 550, "VP", dettaglio.AddizionaleComunaleSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 551, "VP", dettaglio.RedditiEsentiCodice1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 552, "VP", dettaglio.RedditiEsentiAmmontare1Altro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 553, "VP", dettaglio.RedditiEsentiCodice2Altro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 554, "VP", dettaglio.RedditiEsentiAmmontare2Altro);
                            // Fields 561 to 566 are the 496 to 501 block again with 65 added, each
                            // call taking the Altro variant of the property.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 561, "VP", dettaglio.LSUQuotaEsenteAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 562, "VP", dettaglio.LSUQuotaImponibileAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 563, "VP", dettaglio.LSURitenuteIrpefAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 564, "VP", dettaglio.LSUAddizionaleRegionaleAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 565, "VP", dettaglio.LSUIrpefSospesaAltro);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 566, "VP", dettaglio.LSUAddizionaleRegionaleSospesaAltro);
                            // 571 and 572 are the last DB fields passed with modello; the family
                            // calls that follow switch the module number.
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 571, "CF", dettaglio.OperazioniStraordinarieCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, modello, 572, "CB", dettaglio.OperazioniStraordinarieVedereIstruzioni);
                            // From here the fourth argument is a family module instead of modello,
                            // and field numbers restart at 1. The modules are: 601 with
                            // spouse-named properties, 602 first child, 603 another family member,
                            // 604 to 609 from the loop below, and 610 the single percentage.
                            // Module 601 passes only fields 1, 4 and 5.
                            infofloppy("DB", azienda.CodiceFiscale, codent, 601, 1, "CB", dettaglio.FamiliariswConiuge);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 601, 4, "CF", dettaglio.FamiliariConiugeCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 601, 5, "N2", dettaglio.FamiliariConiugeMesiCarico);
                            // The type letter is passed only when one of the two flags is true,
                            // and "D" wins over "F" when both are. Traces: swPrimoFiglio true
                            // alone gives "F"; swPrimoFiglioDisabile true, with or without the
                            // other, gives "D"; both false or null passes no field 1 at all.
                            if (dettaglio.FamiliariswPrimoFiglio == true || dettaglio.FamiliariswPrimoFiglioDisabile == true)
                            {
                                string tipofiglio = dettaglio.FamiliariswPrimoFiglioDisabile == true ? "D" : "F";
                                infofloppy("DB", azienda.CodiceFiscale, codent, 602, 1, "AN", tipofiglio);
                            }
                            // Fields 4 to 8 of module 602 are passed whether or not field 1 was,
                            // so a row with no child flags still forwards its code, months and
                            // percentage values.
                            infofloppy("DB", azienda.CodiceFiscale, codent, 602, 4, "CF", dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 602, 5, "N2", dettaglio.FamiliariPrimoFiglioMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 602, 6, "N2", dettaglio.FamiliariPrimoFiglioswMinore3anni);
                            // In modules 602 to 609, field 7 is identified by the string "A07" and
                            // tagged PC, sitting between the int fields 6 and 8.
                            infofloppy("DB", azienda.CodiceFiscale, codent, 602, "A07", "PC", dettaglio.FamiliariPrimoFiglioPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 602, 8, "CB", dettaglio.FamiliariPrimoFiglioPercDetraAlternativa);
                            if (dettaglio.FamiliariAltroswFiglio == true || dettaglio.FamiliariAltroswAltroFamiliare == true || dettaglio.FamiliariAltroswDisabile == true)
                            {
                                // Later assignments override earlier ones, giving the precedence D
                                // over A over F. Traces: Figlio alone gives "F"; AltroFamiliare
                                // alone gives "A"; AltroFamiliare and Disabile both true give "D";
                                // Figlio with AltroFamiliare gives "A".
                                string tipofamiliare = "F";
                                if (dettaglio.FamiliariAltroswAltroFamiliare == true) tipofamiliare = "A";
                                if (dettaglio.FamiliariAltroswDisabile == true) tipofamiliare = "D";
                                infofloppy("DB", azienda.CodiceFiscale, codent, 603, 1, "AN", tipofamiliare);
                            }
                            // As in module 602, fields 4 to 8 of module 603 are passed even when
                            // field 1 was skipped.
                            infofloppy("DB", azienda.CodiceFiscale, codent, 603, 4, "CF", dettaglio.FamiliariAltroCodiceFiscale);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 603, 5, "N2", dettaglio.FamiliariAltroMesiCarico);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 603, 6, "N2", dettaglio.FamiliariAltroswMinore3Anni);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 603, "A07", "PC", dettaglio.FamiliariAltroPercDetrazione);
                            infofloppy("DB", azienda.CodiceFiscale, codent, 603, 8, "CB", dettaglio.FamiliariAltroPercDetraAlternativa);
                            // i runs from 4 to 9, covering modules 604 to 609, and property names
                            // are built by appending i, for example FamiliariAltroswFiglio4 up to
                            // FamiliariAltroswFiglio9. Each such property must exist:
                            // Type.GetProperty returns null for an unknown name, and calling
                            // GetValue on that null throws NullReferenceException.
                            for (int i = 4; i < 10; i++)
                            {
                                // The three flags are read with as bool?, which yields null for a
                                // value of any other type; a null then counts as not set, so a
                                // property of another type leads to the type letter being skipped
                                // rather than to an exception.
                                bool? figlio = dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + i.ToString()).GetValue(dettaglio) as bool?;
                                bool? altrofamiliare = dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString()).GetValue(dettaglio) as bool?;
                                bool? disabile = dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString()).GetValue(dettaglio) as bool?;
                                // The same precedence as module 603 applies: disabile overrides
                                // altrofamiliare, which overrides the "F" default.
                                if (figlio == true || altrofamiliare == true || disabile == true)
                                {
                                    string tipofamiliare = "F";
                                    if (altrofamiliare == true) tipofamiliare = "A";
                                    if (disabile == true) tipofamiliare = "D";
                                    infofloppy("DB", azienda.CodiceFiscale, codent, 600 + i, 1, "AN", tipofamiliare);
                                }
                                // The remaining values are also read by name with as casts: the
                                // code as string, the months and the under-three value as int?,
                                // the percentage as decimal? and the alternative flag as bool?. A
                                // property whose type differs from its cast is forwarded as null.
                                infofloppy("DB", azienda.CodiceFiscale, codent, 600 + i, 4, "CF", dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i.ToString()).GetValue(dettaglio) as string);
                                infofloppy("DB", azienda.CodiceFiscale, codent, 600 + i, 5, "N2", dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + i.ToString()).GetValue(dettaglio) as int?);
                                infofloppy("DB", azienda.CodiceFiscale, codent, 600 + i, 6, "N2", dettaglio.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i.ToString()).GetValue(dettaglio) as int?);
                                infofloppy("DB", azienda.CodiceFiscale, codent, 600 + i, "A07", "PC", dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + i.ToString()).GetValue(dettaglio) as decimal?);
                                infofloppy("DB", azienda.CodiceFiscale, codent, 600 + i, 8, "CB", dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i.ToString()).GetValue(dettaglio) as bool?);
                            }
                            // The percentage for large families is written once per row, after all
                            // family members, under bridator own module 610.
                            infofloppy("DB", azienda.CodiceFiscale, codent, 610, 1, "PC", dettaglio.FamiiliariPercentualeFamiglieNumerose);
                            //record C
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 1, "N10", dettaglio.DatiPrevidenzialiMatricolaAzienda);
                            // Each DC call passes "DC", the company's CodiceFiscale, codent and
                            // modello; fields 1 to 7 are passed unconditionally, field 1 with N10
                            // and the amounts 4 to 6 with VP.
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 2, "CB", dettaglio.DatiPrevidenzialiswINPS);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 3, "CB", dettaglio.DatiPrevidenzialiswAltroEnte);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 4, "VP", dettaglio.DatiPrevidenzialiImponibilePrevidenziale);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 5, "VP", dettaglio.DatiPrevidenzialiImponibileIVS);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 6, "VP", dettaglio.DatiPrevidenzialiContributiTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 7, "CB", dettaglio.DatiPrevidenzialiswTuttiMesiEMENS);
                            // add and str build a twelve-character month string. Each month from
                            // 01 to 12 appends "1" when its flag is true and "0" when it is false
                            // or null, and add turns true as soon as any month flag is non-null.
                            // Example: January true, March false, the rest null gives
                            // "100000000000" with add true. All twelve null gives "000000000000"
                            // with add false, so field 8 is not passed.
                            bool add=false;
                            StringBuilder str = new StringBuilder();
                            for (int i = 1; i < 13; i++)
                            {
                                // i.ToString("00") pads the month to two digits, so the names read
                                // are DatiPrevidenzialiswUniemens01 to
                                // DatiPrevidenzialiswUniemens12. The explicit (bool?) cast, unlike
                                // as, throws InvalidCastException when the property holds a value
                                // of another type.
                                bool? b = (bool?)dettaglio.GetType().GetProperty("DatiPrevidenzialiswUniemens" + i.ToString("00")).GetValue(dettaglio);
                                if (b!=null) add = true;
                                if (b == true) str.Append("1");
                                else str.Append("0");
                            }
                            // The string always has exactly twelve characters, because the loop
                            // appends one per month; it is paired with the CB12 tag.
                            if (add) infofloppy("DC", azienda.CodiceFiscale, codent, modello, 8, "CB12",str.ToString());
                            // Fields 9 to 13 are passed unconditionally, between the two
                            // conditional month strings of fields 8 and 14.
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 9, "VP", dettaglio.DatiPrevidCollaboratoriCompensi);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 10, "VP", dettaglio.DatiPrevidCollaboratoriContributiDovuti);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 11, "VP", dettaglio.DatiPrevidCollaboratoriContributiTratten);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 12, "VP", dettaglio.DatiPrevidCollaboratoriContributiVersati);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 13, "CB", dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens);
                            // The buffer and flag are reset before reuse. Without this reset, the
                            // second string would continue after the twelve characters of the
                            // first and could inherit bridator add state.
                            str = new StringBuilder();
                            add = false;
                            for (int i = 1; i < 13; i++)
                            {
                                bool? b = (bool?)dettaglio.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + i.ToString("00")).GetValue(dettaglio);
                                if (b != null) add = true;
                                if (b == true) str.Append("1");
                                else str.Append("0");
                            }
                            // Field 14 follows the same rule as field 8: it is passed only when at
                            // least one of the twelve DatiPrevidenzialiswMesiCollab flags is
                            // non-null. A month set to false counts as non-null, so an all-false
                            // set still sends "000000000000".
                            if (add) infofloppy("DC", azienda.CodiceFiscale, codent, modello, 14, "CB12", str.ToString());
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 15, "CF", dettaglio.INPDAPCodiceFiscaleAmministrazione);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 16, "AN", dettaglio.INPDAPCodiceIdentificativo);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 17, "AN", dettaglio.INPDAPCodiceIdentificativoMEF);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 18, "NP", dettaglio.INPDAPCassaPensionistica);
                            // Field 19 is identified by the string "A19", with no B part, between
                            // the int fields 18 and 20.
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, "A19", "NP", dettaglio.INPDAPCassaPrevidenziale);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 20, "NP", dettaglio.INPDAPCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 21, "NP", dettaglio.INPDAPCassaENPDEP);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 22, "DA", dettaglio.INPDAPAnnoRiferimento);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 23, "VP", dettaglio.INPDAPImponibilePensionistico);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 24, "VP", dettaglio.INPDAPContributiPensionistici);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 25, "VP", dettaglio.INPDAPImponibiliiTFS);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 26, "VP", dettaglio.INPDAPContributiTFS);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 27, "VP", dettaglio.INPDAPImponibileTFR);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 28, "VP", dettaglio.INPDAPContributiTFR);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 29, "VP", dettaglio.INPDAPImponibileCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 30, "VP", dettaglio.INPDAPContributiCassaCredito);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 31, "VP", dettaglio.INPDAPImponibileENPDEP);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 32, "VP", dettaglio.INPDAPContributiENPDEP);
                            // The third month string is built the same way from INPDAPUniemens01
                            // to INPDAPUniemens12, but add is used differently. It gates field 33,
                            // the single INPDAPUniemensTutti value, while field 34, the month
                            // string, is passed on every row. With all twelve flags null, field 33
                            // is skipped and field 34 receives "000000000000".
                            str = new StringBuilder();
                            add = false;
                            for (int i = 1; i < 13; i++)
                            {
                                bool? b = (bool?)dettaglio.GetType().GetProperty("INPDAPUniemens" + i.ToString("00")).GetValue(dettaglio);
                                if (b != null) add = true;
                                if (b == true) str.Append("1");
                                else str.Append("0");
                            }
                            if (add) infofloppy("DC", azienda.CodiceFiscale, codent, modello, 33, "CB", dettaglio.INPDAPUniemensTutti);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 34, "CB12", str.ToString());
                            // Numbering jumps from 34 to 49. The block 49 to 59 uses the CN and VN
                            // tags, which appear nowhere else in this method, alongside AN and CB.
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 49, "CN", dettaglio.AltriEntiCodiceFiscale);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 50, "AN", dettaglio.AltriEntiDenominazione);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 51, "AN", dettaglio.AltriEntiEnte);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 52, "AN", dettaglio.AltriEntiCodiceAzienda);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 53, "AN", dettaglio.AltriEntiCategoria);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 54, "VN", dettaglio.AltriEntiImponibile);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 55, "VN", dettaglio.AltriEntiContributiDovuti);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 56, "VN", dettaglio.AltriEntiContributiTrattenuti);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 57, "VN", dettaglio.AltriEntiContributiVersati);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 58, "CB", dettaglio.AltriEntiswAltriContributi);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 59, "VN", dettaglio.AltriEntiImportoAltriContributi);
                            // Fields 60 to 70 are not passed. The last DC block, 71 to 76, uses
                            // N11 for field 72 and D4 for 73 and 74, tags found only here.
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 71, "AN", dettaglio.INAILQualifica);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 72, "N11", dettaglio.INAILPAT);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 73, "D4", dettaglio.INAILDataInizio);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 74, "D4", dettaglio.INAILDataIFine);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 75, "AN", dettaglio.INAILCodiceComune);
                            infofloppy("DC", azienda.CodiceFiscale, codent, modello, 76, "CB", dettaglio.INAILPersonaleViaggiante);
                            //record F
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 801, "VP", dettaglio.TFRSommeAnno);
                            // Each DF call passes "DF", the company's CodiceFiscale, codent and
                            // modello. Field positions run from 801 to 916, and some of them are
                            // given as string identifiers instead of ints.
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 802, "VP", dettaglio.TFRAccontiAnno);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 803, "VP", dettaglio.TFRDetrazioniAnno);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 804, "VP", dettaglio.TFRRitenuteAnno);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 805, "VP", dettaglio.TFRRitenuteSospeseAnno);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 806, "VP", dettaglio.TFRRitenuteAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 807, "VP", dettaglio.TFRRitenuteAnniPrecedentiSospese);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 808, "PC", dettaglio.TFRQuoteSpettanti2122);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 809, "VP", dettaglio.TFRAccantonamentoAl2000);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 810, "VP", dettaglio.TFRAccantonamentoDal2001);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 811, "VP", dettaglio.TFRVersatoAlFondoAl2000);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 812, "VP", dettaglio.TFRVersatoAlFondoDal2001);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 813, "VP", dettaglio.TFRVersatoAlFondoDal2007);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 814, "DT", dettaglio.TFRDataInizioRapportoLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 815, "DT", dettaglio.TFRDataCessazioneRapportoLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 816, "VP", dettaglio.TFRQuotaEccedente);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 817, "NP", dettaglio.TFRGiorniSospensione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 818, "CB", dettaglio.TFRswTempoDeterminato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 819, "CF", dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);
                            // Positions 820 to 822 are passed as the string pairs "A20"/"B20",
                            // "A21"/"B21" and "A22"/"B22", each A part with NP and each B part
                            // with N2. The int sequence resumes at 823 right after them, so 820 to
                            // 822 are never passed as ints.
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A20", "NP", dettaglio.TFRAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B20", "N2", dettaglio.TFRMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A21", "NP", dettaglio.TFRAnnoConvenzionale);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B21", "N2", dettaglio.TFRMesiConvenzionale);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A22", "NP", dettaglio.TFRAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B22", "N2", dettaglio.TFRMesiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 823, "PC", dettaglio.TFRPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 824, "VP", dettaglio.TFRIndennitaEquipollenteErogata);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 825, "AN", dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 826, "NP", dettaglio.TFRIndennitaEquipollenteRata);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 827, "NP", dettaglio.TFRIndennitaEquipollenteTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 828, "VP", dettaglio.TFRIndennitaEquipollenteAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 829, "DA", dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 830, "VP", dettaglio.TFRAltreIndennitaErogate);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 831, "AN", dettaglio.TFRAltreIndennitaErogateTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 832, "VP", dettaglio.TFRAltreIndennitaErogateAnniPrecedenti);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 833, "DA", dettaglio.TFRAltreIndennitaAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 834, "CF", dettaglio.TFRAltreIndennitaCodFiscaleSostituto);
                            // 835 to 837 use the same A/B string pairs as 820 to 822, and 857 to
                            // 859, 875 and 883 repeat the scheme further down, each time with NP
                            // for the A part and N2 for the B part.
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A35", "NP", dettaglio.TFR2000IndEquipAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B35", "N2", dettaglio.TFR2000IndEquipMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A36", "NP", dettaglio.TFR2000IndEquipAnniConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B36", "N2", dettaglio.TFR2000IndEquipMesiConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A37", "NP", dettaglio.TFR2000IndEquipAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B37", "N2", dettaglio.TFR2000IndEquipMesiiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 838, "PC", dettaglio.TFR2000IndEquipPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 839, "VP", dettaglio.TFR2000IndEquipAmmontareMaturato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 840, "VP", dettaglio.TFR2000IndEquipAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 841, "AN", dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 842, "NP", dettaglio.TFR2000IndEquipRata);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 843, "NP", dettaglio.TFR2000IndEquipTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 844, "VP", dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 845, "DA", dettaglio.TFR2000IndEquipAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 846, "VP", dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 847, "PC", dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 848, "VP", dettaglio.TFR2000IndEquipRiduzioniFondo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 849, "VP", dettaglio.TFR2000AltreIndenAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 850, "AN", dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 851, "VP", dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 852, "DA", dettaglio.TFR2000AltreIndenAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 853, "CF", dettaglio.TFR2000AltreIndenCodFiscSostituto);
                            // Fields 854 and 855 take CB and 856 takes a CF value, just before the
                            // 857 to 859 string pairs.
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 854, "CB", dettaglio.TFR2001DatoreLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 855, "CB", dettaglio.TFR2001FondoTesoreria);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 856, "CF", dettaglio.TFR2001CFDatoreLavoro);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A57", "NP", dettaglio.TFR2001IndEquipAnniCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B57", "N2", dettaglio.TFR2001IndEquipMesiCommisurazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A58", "NP", dettaglio.TFR2001IndEquipAnniConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B58", "N2", dettaglio.TFR2001IndEquipMesiiConvenzionali);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A59", "NP", dettaglio.TFR2001IndEquipAnniPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B59", "N2", dettaglio.TFR2001IndEquipMesiPartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 860, "PC", dettaglio.TFR2001IndEquipPercentualePartTime);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 861, "VP", dettaglio.TFR2001IndEquipImportoMaturato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 862, "VP", dettaglio.TFR2001IndEquipAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 863, "AN", dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 864, "NP", dettaglio.TFR2001IndEquipAmmontareErogRata);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 865, "NP", dettaglio.TFR2001IndEquipAmmontareErogTipoRata);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 866, "VP", dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 867, "DA", dettaglio.TFR2001IndEquipAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 868, "VP", dettaglio.TFR2001IndEquipAmmontareDestinatoFondo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 869, "VP", dettaglio.TFR2001AltreIndenAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 870, "AN", dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 871, "VP", dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 872, "DA", dettaglio.TFR2001AltreIndenAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 873, "CF", dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);
                            // Field 874 takes N1, the only N1 in the DF record.
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 874, "N1", dettaglio.FormaCapitaleNaturaIscritto);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A75", "NP", dettaglio.FormaCapitaleAnniContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B75", "N2", dettaglio.FormaCapitaleMesiContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 876, "VP", dettaglio.FormaCapitaleAmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 877, "AN", dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 878, "VP", dettaglio.FormaCapitaleAmmontareErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 879, "DA", dettaglio.FormaCapitaleAnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 880, "CF", dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 881, "NP", dettaglio.FormaCapitaleCasella478);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 882, "NP", dettaglio.FormaCapitaleTFRDestinatoFondo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A83", "NP", dettaglio.FormaCapitale2001AnniContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B83", "N2", dettaglio.FormaCapitale2001MesiContribuzione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 884, "VP", dettaglio.FormaCapitale2001AmmontareErogato);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 885, "AN", dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 886, "VP", dettaglio.FormaCapitale2001AmmontErogatoAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 887, "DA", dettaglio.FormaCapitale2001AnnoUltimaErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 888, "VP", dettaglio.FormaCapitale2001RedditiGiaAssoggettati);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 889, "CB", dettaglio.FormaCapitale2001VecchiIscritti);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 890, "VP", dettaglio.FormaCapitaleRetribuzioneBiennio);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 891, "PC", dettaglio.FormaCapitaleAliquota);
                            // Fields 892 to 895 are passed as ints. 896 and 897 follow as
                            // "A96"/"B96" and "A97"/"B97", the one place where the A part takes PC
                            // and the B part AN instead of NP and N2.
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 892, "VP", dettaglio.TFRRapportiCessatiErogazione);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 893, "VP", dettaglio.TFRRapportiCessatiTotaleImponibile);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 894, "VP", dettaglio.TFRDatiRiepilogativiRedditoRiferimento);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 895, "CB", dettaglio.TFRDatiRiepilogativiVedereIstruzioni);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A96", "PC", dettaglio.TFRDatiRiepilogativiAliquota1);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B96", "AN", dettaglio.TFRDatiRiepilogativiClausola1);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "A97", "PC", dettaglio.TFRDatiRiepilogativiAliquota2);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, "B97", "AN", dettaglio.TFRDatiRiepilogativiClausola2);
                            // Fields 898 to 911 run without a gap, all with VP. 912 and 913 are
                            // not passed, and 914 to 916 close the DF record with two CF values
                            // and a PC value.
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 898, "VP", dettaglio.TFRDatiRiepilogativiRiduzioni);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 899, "VP", dettaglio.TFRDatiRiepilogativiTotaleImponibile);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 900, "VP", dettaglio.TFRDatiRiepilogativiImpostaComplessiva);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 901, "VP", dettaglio.TFRDatiRiepilogativiDetrazioniImposta);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 902, "VP", dettaglio.TFRDatiRiepilogativiDetrazioni200308);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 903, "VP", dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 904, "VP", dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 905, "VP", dettaglio.TFRDatiRiepilogativiRitenute);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 906, "VP", dettaglio.TFRDatiRiepilogativiRitenuteSospese);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 907, "VP", dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 908, "VP", dettaglio.TFRDatiRiepilogativiTassOrdAnniPrec);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 909, "VP", dettaglio.TFRDatiRiepilogativiCompensaz332003);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 910, "VP", dettaglio.TFRDatiRiepilogativiCompensazPost2007);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 911, "VP", dettaglio.TFRDatiRiepilogativiRivalAssoggettate);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 914, "CF", dettaglio.CodiceFiscaleDipendenteDeceduto);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 915, "CF", dettaglio.CodiceFiscaleAventeDiritto);
                            infofloppy("DF", azienda.CodiceFiscale, codent, modello, 916, "PC", dettaglio.QuotaSpettanteIndennitaErogate);
                            // Annotations are attached only to a row whose Rigo is 1. A header
                            // with no such row passes none of its annotations, and a header with
                            // two rows numbered 1 passes them into both records.
                            if (dettaglio.Rigo == 1)
                            {
                                // annota is both the DN field number and the counter. It starts at
                                // 1 and grows only when a field is passed, so annotations take
                                // fields 1, 2, 3 in the order the provider returned them, with no
                                // sorting.
                                int annota = 1;
                                foreach (Annotazioni770 annotazioni770 in dsannotazioni.Where(x => x.IdTestata == testata.Id))
                                {
                                    // At most 43 annotations are passed, as fields 1 to 43. With
                                    // 50 annotations, the first 43 become fields 1 to 43 and the
                                    // other 7 are iterated but skipped.
                                    if (annota < 44)
                                    {
                                        infofloppy("DN", azienda.CodiceFiscale, codent, modello, annota, "AN", annotazioni770.Codice);
                                        annota++;
                                    }
                                }
                            }
                            // The record is written once per row, after every field call of that
                            // row. What reaches file770 is whatever recorddati holds at this
                            // point; none of the calls above receives recorddati as an argument.
                            scrivirecord(file770, recorddati);
                            // Clearing both values after the write keeps them null between rows
                            // and after the loop ends; the next row sets them again after its G
                            // heading.
                            rigoattuale = null;
                            progressivoattuale = null;
                        }
                    }
                }
            }
        }
    }
}
