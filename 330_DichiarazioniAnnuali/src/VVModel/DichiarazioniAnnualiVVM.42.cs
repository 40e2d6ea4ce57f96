/*
 * Writes the yearly records of one employer to file770. Data for the employer and AnnoRedditi
 * comes from provider in one call, and the headers are then walked in Progressivo order. For each
 * selected header, the recipient is looked up and FileTelematicoCURigoD2018 writes the D record.
 * Unless TipoRettificaCU.Codice rules them out, each detail row then becomes one record:
 * intestarigocu opens it, infofloppy takes every field in sections DB, DC, DF and DN, and
 * scrivirecord writes it. The class fields rigoattuale and progressivoattuale hold the current row
 * and recipient only while a row is being written.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;

using System;

using System.Collections.ObjectModel;

using System.IO;

using System.Linq;
using System.Text;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes one employer's records into file770. Each selected recipient gets a D header
        /// record and then one set of detail records for each of bridator detail rows. When idld is null
        /// every header is exported. Otherwise only the headers whose Id appears as an
        /// InfoCud.IdTestata in idld are exported.
        /// </summary>
        private void FileTelematicoCULD2023(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idld)
        {
            // These start as empty collections, but all three are then passed as out arguments. C#
            // requires the callee to assign every out parameter before it returns, so after the
            // call each variable holds whatever the provider returned.
            ObservableCollection<Ldtestata770> testata770 = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> dettaglio770 = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> annotaz = new ObservableCollection<Annotazioni770>();

            // One call loads every header, detail row and annotation of the employer for
            // AnnoRedditi; the two nulls are passed as they stand. All later filtering by
            // IdTestata happens in memory, so the whole employer is held at once, even when idld
            // selects a single header.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out testata770, out dettaglio770, out annotaz);

            // Declared outside the loop and reassigned for each exported header, so between
            // headers it still holds the previous recipient; nothing after the loop reads it.
            PercipienteStampa percipiente = null;

            // Fetched once per employer, not per header, and the same object is passed to every D
            // record written below.
            AziendaStampa aziendaStampa = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);

            ObservableCollection<int?> idEstinti = new ObservableCollection<int?>(testata770.Select(x => x.IdEstinto).Distinct());

            // LINQ OrderBy is stable, so headers that share a Progressivo keep the order in which
            // GetDatiStampa returned them. Example: headers with Progressivo 3, 1, 2 are written
            // as 1, 2, 3.
            foreach (Ldtestata770 testa in testata770.OrderBy(x => x.Progressivo))
            {
                // The selection test scans idld from the start for every header, matching
                // InfoCud.IdTestata against the header Id; repeated entries do no harm because
                // only existence matters. A non-null but empty idld exports nothing, unlike null,
                // which exports everything.
                if (idld == null ||(idld.FirstOrDefault(x=> x.IdTestata == testa.Id) != null))
                { 



                // The header's Progressivo is copied once and used as the recipient number in
                // every infofloppy call of this header; intestarigocu and the D record receive the
                // same value directly through testa.Progressivo.
                int progressivopercipiente = testa.Progressivo;
                // The recipient is looked up per header by IdAnagrafica and AnnoRedditi, so two
                // headers for the same person cause two lookups.
                percipiente = provider.GetDatiAnagraficiPercipiente(testa.IdAnagrafica, AnnoRedditi);


                // This is only a progress text for the user. It reads percipiente.RagionprineVane,
                // so the lookup above must return a recipient.
                StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;

                // Chooses the last argument of the D record. With a selection list and a Codice
                // other than "R", the matching InfoCud supplies ProgressivoEntratel; with no list,
                // or with Codice "R", null is passed. Because && short-circuits, TipoRettificaCU
                // is not read when idld is null.
                if (idld != null && TipoRettificaCU.Codice!="R")
                {
                    // This uses the same predicate as the selection test that just passed, so
                    // infocud is not null here; if idld holds several entries for the same
                    // IdTestata, the first one wins.
                    InfoCud infocud = idld.FirstOrDefault(x => x.IdTestata == testa.Id);
                    
                    FileTelematicoCURigoD2018(azienda, percipiente, testa, null, aziendaStampa, testa.Progressivo, datafirmasostituto, infocud.ProgressivoEntratel);
                }
                else
                {
                    // Same call as in the other branch, except that no ProgressivoEntratel is
                    // passed.
                    FileTelematicoCURigoD2018(azienda, percipiente, testa, null, aziendaStampa, testa.Progressivo, datafirmasostituto, null);
                }

                // Decides whether detail records follow the D record. Trace: idld null gives D
                // plus rows; idld given with Codice "A" gives only the D record; Codice "R" gives
                // D with null ProgressivoEntratel plus rows; any other Codice gives D with
                // ProgressivoEntratel plus rows. As above, TipoRettificaCU is not read when idld
                // is null.
                if (idld==null || TipoRettificaCU.Codice !="A")
                { 

                // Only detail rows of this header are written, in ascending Rigo order. A header
                // with no detail rows produces only bridator D record.
                foreach (Lddettaglio770 dettaglio in dettaglio770.Where(x => x.IdTestata == testa.Id).OrderBy(x => x.Rigo))
                {
                    // Each detail row opens its own record with section letter "G", the employer's
                    // tax code, the row's Rigo and the header's Progressivo. Every infofloppy call
                    // up to scrivirecord belongs to this record, so new fields must be added
                    // between the two calls.
                    intestarigocu("G", azienda.CodiceFiscale, dettaglio.Rigo, testa.Progressivo, null, null);
                    
                        // These are class fields, not locals, so the current row and recipient
                        // stay visible to other members while this row's fields are being written.
                        // They are set back to null only after the record has been passed to
                        // scrivirecord.
                        rigoattuale = dettaglio.Rigo;
                        progressivoattuale = testa.Progressivo;

                    // page stays 1 for every call that passes it. Only the family entries further
                    // down pass explicit page numbers 601 to 610 in that position.
                    int page = 1;

                    // Each call passes the section code, the employer's tax code, the recipient
                    // number, the page, a field id, a format tag and the value, one call per
                    // field. Field ids rise within each page. The value argument takes whatever
                    // type the property has, and null values are passed on as they are.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 1, "VP", dettaglio.RedditiDetrazioni);
                    // Ids 1 to 5 carry the income and cheque amounts, all with VP, the tag this
                    // method uses for most amounts.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 2, "VP", dettaglio.RedditiDetrazioniTempoDeterminato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 3, "VP", dettaglio.RedditiPensione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 4, "VP", dettaglio.RedditiAssimilati);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 5, "VP", dettaglio.AssegniConiuge);
                    // The two day counts go with N3; CodiceEstero and GiorniMarittimi further down
                    // use the same tag.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 6, "N3", dettaglio.GiorniDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 7, "N3", dettaglio.GiorniPensione);
                    // Both employment dates go with DT. That tag is also used for
                    // DataIscrizioneFondo, the TitoloImposta start and end, and the two TFR
                    // relationship dates.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 8, "DT", dettaglio.DataInizioRapportoLavoro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 9, "DT", dettaglio.DataFineRapportoLavoro);
                    // swInForza3112 goes with CB like the other sw flags, but
                    // swPeriodiParticolari, though named like a flag, is sent with N1.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 10, "CB", dettaglio.swInForza3112);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 11, "N1", dettaglio.swPeriodiParticolari);
                    // RedditiInFranchi closes the first group at id 12; ids 13 to 20 get no call
                    // in this method.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 12, "VP", dettaglio.RedditiInFranchi);

                    // Withholding amounts run from 21 to 36 without gaps: IRPEF, then the regional
                    // and municipal surcharges, then from 30 the Sospesa/Sospese counterparts.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 21, "VP", dettaglio.RitenuteIrpef);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 22, "VP", dettaglio.AddizionaleRegionale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 23, "VP", dettaglio.AddizionaleRegionaleAnnoPrecedente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 24, "VP", dettaglio.AddizionaleRegionaleRapportiCessati);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 25, "VP", dettaglio.AddizionaleComunaleSaldoAnnoPrecedente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 26, "VP", dettaglio.AddizionaleComunaleAcconto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 27, "VP", dettaglio.AddizionaleComunaleSaldo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 28, "VP", dettaglio.AddizionaleComunaleRapportiCessati);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 29, "VP", dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo);
                    // Ids 30 to 36 repeat the surcharge subjects above with their suspended
                    // amounts, in the same regional-then-municipal order.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 30, "VP", dettaglio.RitenuteIrpefSospese);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 31, "VP", dettaglio.AddizionaleRegionaleSospesa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 32, "VP", dettaglio.AddizionaleRegionaleSospesaPerTrattenute);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 33, "VP", dettaglio.AddizionaleComunaleSospesaAcconto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 34, "VP", dettaglio.AddizionaleComunaleSospesaSaldo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 35, "VP", dettaglio.AddizionaleComunaleSospesaTratSaldo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 36, "VP", dettaglio.AddizionaleComunaleSospesaTratAcconto);
                    // AssistenzaFiscaleEsitoConguagli is sent with AN and the direct flag with CB;
                    // id 53 gets no call between 52 and 54.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 51, "AN", dettaglio.AssistenzaFiscaleEsitoConguagli);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 52, "CB", dettaglio.AssistenzaFiscaleswDiretta);
                    // Integrativo730 and sw730Rettificativo both go with NP, even though the
                    // second is named like a flag.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 54, "NP", dettaglio.Integrativo730);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 55, "NP", dettaglio.sw730Rettificativo);
                    // Ids 61 to 64 are the first of several four-amount groups with the shape
                    // trattenuto, rimborsato, non trattenuto, non rimborsato; the groups at 71 and
                    // 81 follow the same pattern with a code added at 75 and 85.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 61, "VP", dettaglio.SaldoIrpefAPDichImpostaTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 62, "VP", dettaglio.SaldoIrpefAPDichImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 63, "VP", dettaglio.SaldoIrpefAPDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 64, "VP", dettaglio.SaldoIrpefAPDichNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 71, "VP", dettaglio.AddRegionaleAPDichImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 72, "VP", dettaglio.AddRegionaleAPDichImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 73, "VP", dettaglio.AddRegionaleAPDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 74, "VP", dettaglio.AddRegionaleAPDichNonRimborsato);
                    // Region codes go with N2 and municipality codes with AN; the Coniuge side
                    // repeats this at 275 and 285.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 75, "N2", dettaglio.AddRegionaleAPDichCodiceRegione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 81, "VP", dettaglio.SaldoAddComunAPDichImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 82, "VP", dettaglio.SaldoAddComunAPDichImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 83, "VP", dettaglio.SaldoAddComunAPDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 84, "VP", dettaglio.SaldoAddComunAPDichNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 85, "AN", dettaglio.SaldoAddComunAPDichCodiceComune);
                    // The CedolareSecca group 91 to 94 has the same four-amount shape as the
                    // groups above.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 91, "VP", dettaglio.CedolareDichiaranteImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 92, "VP", dettaglio.CedolareDichiaranteImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 93, "VP", dettaglio.CedolareSeccaDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 94, "VP", dettaglio.CedolareSeccaDichNonRimborsato);
                    // Ids 101 to 102 and 111 to 112 each carry only a trattenuto and a non
                    // trattenuto amount.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 101, "VP", dettaglio.ImpSostPremiProdDichImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 102, "VP", dettaglio.ImpostaSostPremiDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 111, "VP", dettaglio.AccontoTassSepDichImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 112, "VP", dettaglio.AccontoTassSeparataDichNonTrattenuto);
                    // In the advance payments group 121 to 128, each advance group ends with a CB
                    // flag for its swMinor property, at 123 and 128.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 121, "VP", dettaglio.PrimoAccontoIrpef);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 122, "VP", dettaglio.SecondoAccontoIrpef);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 123, "CB", dettaglio.swMinorAccontoIrpefDichiarante);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 124, "VP", dettaglio.AccontoAddizComDichImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 125, "AN", dettaglio.AccontoAddizComDichCodiceComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 126, "VP", dettaglio.CedolareSeccaPrimaRataAcconto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 127, "VP", dettaglio.CedolareSeccaSecondaRataAcconto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 128, "CB", dettaglio.swMinorAccontoCedolareDichiarante);
                    // Suspended advances 131 to 133 close the …Dich… part of the layout; the
                    // Coniuge part picks up the same ids plus 200.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 131, "VP", dettaglio.AccontiSospesi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 132, "VP", dettaglio.AccontoAddizionaleComunaleSospeso);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 133, "VP", dettaglio.CedolareSeccaAccontiSospesi);
                    // Interest is written in two groups, 141 to 143 and 151 to 153, each in
                    // Erario, Regione, Comune order.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 141, "VP", dettaglio.InteressiRateazioneErario);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 142, "VP", dettaglio.InteressiRateazioneRegione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 143, "VP", dettaglio.InteressiRateazioneComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 151, "VP", dettaglio.InteressiRettificaErario);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 152, "VP", dettaglio.InteressiRettificaRegione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 153, "VP", dettaglio.InteressiRettificaComune);
                    // Ids 161 to 166 carry six AssistenzaFiscaleSospesa amounts; nothing is
                    // written between 167 and 260.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 161, "VP", dettaglio.AssistenzaFiscaleSospesaSaldo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 162, "VP", dettaglio.AssistenzaFiscaleSospesaRegionale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 163, "VP", dettaglio.AssistenzaFiscaleSospesaComunale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 164, "VP", dettaglio.AssistenzaFiscaleSospesaTassazioneSep);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 165, "VP", dettaglio.AssistenzaFiscaleSospesaImpSost);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 166, "VP", dettaglio.AssistenzaFiscaleSospesaCedolareLocaz);

                    // Coniuge block: ids 261 to 333 are ids 61 to 133 plus 200, property for
                    // property and with the same tag in each slot. For example, 62
                    // SaldoIrpefAPDichImportoRimborsato matches 262
                    // SaldoIrpefAPConiugeImportoRimborsato, and 128 CB matches 328 CB.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 261, "VP", dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 262, "VP", dettaglio.SaldoIrpefAPConiugeImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 263, "VP", dettaglio.SaldoIrpefAPConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 264, "VP", dettaglio.SaldoIrpefAPConiugeNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 271, "VP", dettaglio.AddRegionaleAPConiugeImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 272, "VP", dettaglio.AddRegionaleAPConiugeImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 273, "VP", dettaglio.AddRegionaleAPConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 274, "VP", dettaglio.AddRegionaleAPConiugeNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 275, "N2", dettaglio.AddRegionaleAPConiugeCodiceRegione);

                    // The Coniuge municipal balance group 281 to 285 mirrors 81 to 85, ending with
                    // an AN municipality code.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 281, "VP", dettaglio.SaldoAddComunAPConiugeImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 282, "VP", dettaglio.SaldoAddComunAPConiugeImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 283, "VP", dettaglio.SaldoAddComunAPConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 284, "VP", dettaglio.SaldoAddComunAPConiugeNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 285, "AN", dettaglio.SaldoAddComunAPConiugeCodiceComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 291, "VP", dettaglio.CedolareConiugeImpostaTrat);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 292, "VP", dettaglio.CedolareSeccaConiugeImpRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 293, "VP", dettaglio.CedolareSeccaConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 294, "VP", dettaglio.CedolareSeccaConiugeNonRimborsato);
                    // Ids 301 to 302 and 311 to 312 mirror 101 to 102 and 111 to 112.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 301, "VP", dettaglio.ImpSostPremiProdConiugeImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 302, "VP", dettaglio.ImpostaSostPremiConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 311, "VP", dettaglio.AccontoTassSepConiugeImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 312, "VP", dettaglio.AccontoTassSeparataConiugeNonTrattenuto);
                    // As on the …Dich… side, the CB flags at 323 and 328 close the two Coniuge
                    // advance groups.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 321, "VP", dettaglio.PrimoAccontoIrpefConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 322, "VP", dettaglio.SecondoAccontoIrpefConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 323, "CB", dettaglio.swMinorAccontoIrpefConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 324, "VP", dettaglio.AccontoAddizComConiugeImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 325, "AN", dettaglio.AccontoAddizComConiugeCodiceComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 326, "VP", dettaglio.CedolareSeccaPrimaRataAccontoConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 327, "VP", dettaglio.CedolareSeccaSecondaRataAccontoConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 328, "CB", dettaglio.swMinorAccontoCedolareConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 331, "VP", dettaglio.AccontiSospesiConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 332, "VP", dettaglio.AccontoAddizionaleComunaleSospesoConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 333, "VP", dettaglio.CedolareSeccaAccontiSospesiConiuge);


                    // Oneri are written as six code and amount pairs: odd ids 341 to 351 carry
                    // CodiceOnere1 to 6 with NP, and even ids 342 to 352 carry the matching
                    // ImportoOnere with VP. An empty pair is still sent, with null values, rather
                    // than skipped.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 341, "NP", dettaglio.CodiceOnere1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 342, "VP", dettaglio.ImportoOnere1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 343, "NP", dettaglio.CodiceOnere2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 344, "VP", dettaglio.ImportoOnere2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 345, "NP", dettaglio.CodiceOnere3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 346, "VP", dettaglio.ImportoOnere3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 347, "NP", dettaglio.CodiceOnere4);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 348, "VP", dettaglio.ImportoOnere4);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 349, "NP", dettaglio.CodiceOnere5);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 350, "VP", dettaglio.ImportoOnere5);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 351, "NP", dettaglio.CodiceOnere6);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 352, "VP", dettaglio.ImportoOnere6);

                    // The tax calculation amounts run from 361 to 385; id 368 gets no call.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 361, "VP", dettaglio.ImpostaLorda);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 362, "VP", dettaglio.DetrazioniFamiliari);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 363, "VP", dettaglio.DetrazioniFamiglieNumerose);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 364, "VP", dettaglio.CreditoFamiglieNumerose);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 365, "VP", dettaglio.CreditoFamiglieNumeroseNonRiconosciuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 366, "VP", dettaglio.CreditoFamiglieNumeroseRecuperato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 367, "VP", dettaglio.DetrazioniLavoroDipendente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 369, "VP", dettaglio.DetrazioniOneri);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 370, "VP", dettaglio.DetrazioniCanoniLocazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 371, "VP", dettaglio.CreditoPerCanoni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 372, "VP", dettaglio.CreditoPerCanoniNonRiconosciuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 373, "VP", dettaglio.CreditoPerCanoniRecuperato);
                    // TotaleDetrazioni and ImpostaNetta are sent as stored. Apart from the family
                    // letter codes, the month strings, the "X" for NoiPaDichiarante and the
                    // annotation codes, every value in this method comes straight from a property,
                    // with nothing computed here.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 374, "VP", dettaglio.TotaleDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 375, "VP", dettaglio.ImpostaNetta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 376, "VP", dettaglio.CreditoImpostaEstero);
                    // The foreign income group pairs an N3 code with a DA year. DA is the tag used
                    // throughout for year-only values such as AnnoBonusStockOption and the
                    // AnnoUltimaErogazione fields.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 377, "N3", dettaglio.CodiceEstero);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 378, "DA", dettaglio.AnnoRedditoEstero);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 379, "VP", dettaglio.RedditoEstero);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 380, "VP", dettaglio.ImpostaEstero);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 381, "VP", dettaglio.CreditoApeUtilizzato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 382, "VP", dettaglio.CreditoApeRimborsato);
                    // Ids 383 to 385 carry the CompartoSicurezza amount and its two deduction
                    // amounts; 386 to 389 get no call.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 383, "VP", dettaglio.CompensoCompartoSicurezza);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 384, "VP", dettaglio.DetrazioneCompartoSicurezza);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 385, "VP", dettaglio.DetrazioneNoCompartoSicurezza);

                    // There are two treatment groups: 390 to 395 for the main one and 397 to 403
                    // for the Altro one, each opened by an N1 code. Ids 396, 401 and 402 get no
                    // call.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 390, "N1", dettaglio.CodiceTrattamento);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 391, "VP", dettaglio.TrattamentoErogato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 392, "VP", dettaglio.TrattamentoNonErogato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 393, "VP", dettaglio.TrattamentoRecuperatoNoRate);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 394, "VP", dettaglio.TrattamentoRecuperatoRateizzato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 395, "VP", dettaglio.TrattamentoAPRecuperato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 397, "N1", dettaglio.CodiceTrattamentoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 398, "VP", dettaglio.TrattamentoErogatoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 399, "VP", dettaglio.TrattamentoNonErogatoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 400, "VP", dettaglio.TrattamentoRecuperatoNoRateAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 403, "CF", dettaglio.TrattamentoCodiceFiscale);

                    // The supplementary pension group runs from 411 to 427. Id 414 gets no call,
                    // and up to three separate tax codes go to 425, 426 and 427.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 411, "NP", dettaglio.PrevidenzaComplementare);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 412, "VP", dettaglio.ContibutiPrevCompEsclPunti1e2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 413, "VP", dettaglio.ContibutiPrevCompNonEsclPunti1e2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 415, "DT", dettaglio.DataIscrizioneFondo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 416, "VP", dettaglio.ContibutiPrevCompPrimaOccupazAnno);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 417, "VP", dettaglio.ContibutiPrevCompEccedenti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 418, "VP", dettaglio.ContibutiPrevCompPrimaOccupazTotale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 419, "VP", dettaglio.Differenziale);
                    // AnniResidui goes with NP, between the amounts at 419 and 421.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 420, "NP", dettaglio.AnniResidui);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 421, "VP", dettaglio.PrevCompFamiliariACarico);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 422, "VP", dettaglio.PrevCompFamiliariACaricoDedotti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 423, "VP", dettaglio.PrevCompFamiliariACaricoNonDedotti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 424, "CF", dettaglio.CodiceFiscFamiliareACarico);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 425, "CF", dettaglio.PrevidenzaCompCodiceFiscale1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 426, "CF", dettaglio.PrevidenzaCompCodiceFiscale2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 427, "CF", dettaglio.PrevidenzaCompCodiceFiscale3);

                    // Deductible charges start with a total at 431, then three code and amount
                    // pairs at 432/433, 434/435 and 436/437, using the same NP then VP pattern as
                    // the oneri above.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 431, "VP", dettaglio.TotaleOneriEsclusiPunti1e2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 432, "NP", dettaglio.CodiceOnereDeducibile1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 433, "VP", dettaglio.ImportoOnereDeducibile1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 434, "NP", dettaglio.CodiceOnereDeducibile2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 435, "VP", dettaglio.ImportoOnereDeducibile2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 436, "NP", dettaglio.CodiceOnereDeducibile3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 437, "VP", dettaglio.ImportoOnereDeducibile3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 438, "VP", dettaglio.OneriDeducibiliSommeRestituite);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 439, "VP", dettaglio.OneriDeducibiliResiduoAnnoPrecedente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 440, "VP", dettaglio.TotaleOneriNoEsclusiPunti1e2);
                    // ContributiEntiAssistenzialiDedotti goes with NP, while its NonDedotti
                    // counterpart at 442 goes with VP; AssicurazioniSanitarie at 444 is a CB flag.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 441, "NP", dettaglio.ContributiEntiAssistenzialiDedotti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 442, "VP", dettaglio.ContributiEntiAssistenzialiNonDedotti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 443, "CF", dettaglio.CodiceFiscaleEnti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 444, "CB", dettaglio.AssicurazioniSanitarie);


                    // Ids jump from 444 to 455 and from 459 to 461; ids 445 to 454 and 460 get no
                    // call.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 455, "VP", dettaglio.ContrTrattPensFrontalieri);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 456, "VP", dettaglio.RedditiFrontalieriTD);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 457, "VP", dettaglio.CampionePensioneOrfani);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 458, "N3", dettaglio.GiorniMarittimi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 459, "VP", dettaglio.AltriRedditi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 461, "VP", dettaglio.PeriodoPensione);
                    // Exempt income comes as two code and amount pairs, 462/463 and 464/465, with
                    // the same NP then VP pattern.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 462, "NP", dettaglio.RedditiEsentiCodice);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 463, "VP", dettaglio.RedditiEsenti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 464, "NP", dettaglio.RedditiEsentiCodice2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 465, "VP", dettaglio.RedditiEsenti2);
                    // The stock option data pairs a DA year with two values sent with NP.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 466, "DA", dettaglio.AnnoBonusStockOption);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 467, "NP", dettaglio.EccedenzaBonusStockOption);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 468, "NP", dettaglio.RitenuteBonusStockOption);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 469, "VP", dettaglio.IrpefPost2802AnnoPrec);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 470, "VP", dettaglio.IrpefPost2802);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 471, "VP", dettaglio.IrpefDaVersare);
                    // ApplicazioneMaggioreRitenuta is a CB flag and CasiParticolari is a free AN
                    // value; the amounts from 474 to 477 close this part of the layout.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 472, "CB", dettaglio.ApplicazioneMaggioreRitenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 473, "AN", dettaglio.CasiParticolari);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 474, "VP", dettaglio.ErogazioneNatura);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 475, "VP", dettaglio.BonusCarburante);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 476, "VP", dettaglio.AltriDatiSommeRestituite);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 477, "VP", dettaglio.AltriDatiNASPI);

                    // The TitoloImposta group runs from 481 to 501, with totals first and the
                    // Altro details from 485.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 481, "VP", dettaglio.TitoloImpostaTotaleRedditi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 482, "VP", dettaglio.TitoloImpostaTotaleRitenute);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 483, "VP", dettaglio.TitoloImpostaTotaleIrpefSospesa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 484, "NP", dettaglio.TitoloImpostaCausale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 485, "VP", dettaglio.TitoloImpostaRedditiAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 486, "AN", dettaglio.TitoloImpostaTitolo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 487, "VP", dettaglio.TitoloImpostaRitenuteAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 488, "VP", dettaglio.TitoloImpostaRitenuteSospeseAltro);
                    // "A89" and "B89" are string ids that take the place of 489, between 488 and
                    // 490, splitting it into an NP part and an N2 part. The same string-id pattern
                    // appears as "A07" on the family pages, "A13" in DC and several slots in DF.
                    // Because the id argument accepts both ints and strings, these ids must keep
                    // their exact spelling.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, "A89", "NP", dettaglio.TitoloImpostaAnniPartecipazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, "B89", "N2", dettaglio.TitoloImpostaMesiPartecipazione);
                    // TitoloImpostaAliquota goes with PC, the tag this method uses for every
                    // percentage or rate property.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 490, "PC", dettaglio.TitoloImpostaAliquota);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 491, "VP", dettaglio.TitoloImpostaAnticReintegrate);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 492, "N3", dettaglio.TitoloImpostaGiorni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 493, "DT", dettaglio.TitoloImpostaInizio);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 494, "DT", dettaglio.TitoloImpostaFine);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 495, "CF", dettaglio.TitoloImpostaCodiceFiscale);
                    // LSU amounts run from 496 to 501; their Altro versions at 561 to 566 sit
                    // exactly 65 ids higher in the same order.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 496, "VP", dettaglio.LSUQuotaEsente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 497, "VP", dettaglio.LSUQuotaImponibile);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 498, "VP", dettaglio.LSURitenuteIrpef);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 499, "VP", dettaglio.LSUAddizionaleRegionale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 500, "VP", dettaglio.LSUIrpefSospesa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 501, "VP", dettaglio.LSUAddizionaleRegionaleSospesa);

                    // Separate taxation runs from 511 to 526; ids 517 and 518 get no call, and 519
                    // carries a DA year.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 511, "VP", dettaglio.TassSeparataCompensiDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 512, "VP", dettaglio.TassSeparataCompensiNoDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 513, "VP", dettaglio.TassSeparataRitenute);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 514, "VP", dettaglio.TassSeparataRitenuteSospese);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 515, "VP", dettaglio.TassSeparataSicurezza);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 516, "VP", dettaglio.TassSeparataSicurezzaDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 519, "DA", dettaglio.TassSeparataAnnoSuccessione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 520, "VP", dettaglio.TassSeparataCompensiAltroDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 521, "VP", dettaglio.TassSeparataCompensiAltroNoDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 522, "VP", dettaglio.TassSeparataRitentuteAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 523, "VP", dettaglio.TassSeparataRitentuteAltroSospese);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 524, "VP", dettaglio.TassSeparataDetrazioniAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 525, "VP", dettaglio.TassSeparataPeriodoImpostaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 526, "VP", dettaglio.TassSeparataCodiceFiscaleAltro);
                    // The five RedditoCompresoPunto amounts at 531 to 535 and the five
                    // RedditoConguagliato amounts at 538 to 542 are in matching order, with a tax
                    // code at 536 and an N1 TipoPassaggio at 537 between them.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 531, "VP", dettaglio.RedditoCompresoPunto1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 532, "VP", dettaglio.RedditoCompresoPunto2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 533, "VP", dettaglio.RedditoCompresoPunto3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 534, "VP", dettaglio.RedditoCompresoPunto4);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 535, "VP", dettaglio.RedditoCompresoPunto5);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 536, "CF", dettaglio.CodiceFiscaleAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 537, "N1", dettaglio.TipoPassaggio);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 538, "VP", dettaglio.RedditoConguagliato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 539, "VP", dettaglio.RedditoConguagliato2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 540, "VP", dettaglio.RedditoConguagliato3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 541, "VP", dettaglio.RedditoConguagliato4);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 542, "VP", dettaglio.RedditoConguagliato5);
                    // Ids 543 to 550 carry the Altro withholdings and surcharges, in the same
                    // order as the main group that starts at 21.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 543, "VP", dettaglio.RitenuteAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 544, "VP", dettaglio.AddizionaleRegionaleAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 545, "VP", dettaglio.AddizionaleComunaleAccontoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 546, "VP", dettaglio.AddizionaleComunaleSaldoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 547, "VP", dettaglio.RitenuteSospeseAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 548, "VP", dettaglio.AddizionaleRegionaleSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 549, "VP", dettaglio.AddizionaleComunaleAccontoSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 550, "VP", dettaglio.AddizionaleComunaleSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 551, "VP", dettaglio.RedditiEsentiCodice1Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 552, "VP", dettaglio.RedditiEsentiAmmontare1Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 553, "VP", dettaglio.RedditiEsentiCodice2Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 554, "VP", dettaglio.RedditiEsentiAmmontare2Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 561, "VP", dettaglio.LSUQuotaEsenteAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 562, "VP", dettaglio.LSUQuotaImponibileAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 563, "VP", dettaglio.LSURitenuteIrpefAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 564, "VP", dettaglio.LSUAddizionaleRegionaleAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 565, "VP", dettaglio.LSUIrpefSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 566, "VP", dettaglio.LSUAddizionaleRegionaleSospesaAltro);

                    // Premi come in two matching groups: 571 to 582 for the first code and 591 to
                    // 602 for the second, where each property sits 20 ids higher and has a 2 in
                    // its name. Ids 583 to 590 get no call.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 571, "N1", dettaglio.PremiCodice);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 572, "VP", dettaglio.PremiAssoggettati);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 573, "VP", dettaglio.PremiBenefit);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 574, "VP", dettaglio.PremiBenefitPensioneComp);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 575, "VP", dettaglio.PremiBenefitAssistenzaSanitaria);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 576, "VP", dettaglio.ImpostaSostitutiva);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 577, "VP", dettaglio.ImpostaSostitutivaSospesa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 578, "VP", dettaglio.PremiTassazioneOrdinaria);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 579, "VP", dettaglio.PremiBenefitArticolo51);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 580, "VP", dettaglio.PremiBenefitNatura);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 581, "VP", dettaglio.PremiBenefitLaurea);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 582, "VP", dettaglio.PremiBenefitBonusCarburante);

                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 591, "N1", dettaglio.PremiCodice2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 592, "VP", dettaglio.PremiAssoggettati2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 593, "VP", dettaglio.PremiBenefit2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 594, "VP", dettaglio.PremiBenefitPensioneComp2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 595, "VP", dettaglio.PremiBenefitAssistenzaSanitaria2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 596, "VP", dettaglio.ImpostaSostitutiva2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 597, "VP", dettaglio.ImpostaSostitutivaSospesa2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 598, "VP", dettaglio.PremiTassazioneOrdinaria2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 599, "VP", dettaglio.PremiBenefit2Articolo51);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 600, "VP", dettaglio.PremiBenefit2Natura);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 601, "VP", dettaglio.PremiBenefit2Laurea);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 602, "VP", dettaglio.PremiBenefit2BonusCarburante);

                    // Ids 611 to 620 carry the Altro premi and 631 to 632 carry two benefit
                    // amounts; ids 621 to 630 get no call.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 611, "VP", dettaglio.DaSostitutivaAOrdinariaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 612, "VP", dettaglio.DaOrdinariaASostitutivaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 613, "CF", dettaglio.PremiCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 614, "N1", dettaglio.PremiCodiceAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 615, "VP", dettaglio.PremiAssoggettatiAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 616, "VP", dettaglio.PremiBenefitAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 617, "VP", dettaglio.ImpostaSostitutivaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 618, "VP", dettaglio.ImpostaSostitutivaSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 619, "VP", dettaglio.PremiTassazioneOrdinariaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 620, "VP", dettaglio.PremiBenefitArticolo51Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 631, "VP", dettaglio.PremiBenefitFormePensAP);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 632, "VP", dettaglio.PremiBenefitCtrAssistAP);


                    // The OperazioniStraordinarie tax code and its two CB flags at 641 to 643 are
                    // the last ids written with page 1 before the family pages.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 641, "CF", dettaglio.OperazioniStraordinarieCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 642, "CB", dettaglio.OperazioniStraordinarieVedereIstruzioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 643, "CB", dettaglio.OperazioniStraordinarieNonContinuativo);

                    // From here, the page argument carries 601 to 610 and field ids restart at 1.
                    // Page 601 is the spouse, 602 the first child, 603 the Altro dependant, 604 to
                    // 609 the numbered dependants 4 to 9, and 610 the family percentage. These
                    // page numbers are not the field ids 601 and 602 written above with page 1.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 601, 1, "CB", dettaglio.FamiliariswConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 601, 4, "CF", dettaglio.FamiliariConiugeCodiceFiscale);
                    // The spouse page sends fields 1, 4 and 5 only; fields 2 and 3 get no call on
                    // any family page.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 601, 5, "N2", dettaglio.FamiliariConiugeMesiCarico);

                    // Field 1 of the first child page holds a letter and is sent only when one of
                    // the two flags is true. With both flags false or null, field 1 is not
                    // written, but fields 4 to 10 below are still sent.
                    if (dettaglio.FamiliariswPrimoFiglio == true || dettaglio.FamiliariswPrimoFiglioDisabile == true)
                    {
                        // The disabled flag wins: with swPrimoFiglio and swPrimoFiglioDisabile
                        // both true the code is "D", and with only swPrimoFiglio true it is "F".
                        string codcarico = (dettaglio.FamiliariswPrimoFiglioDisabile == true) ? "D" : "F";



                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 602, 1, "AN", codcarico);
                    }

                    // Fields 4 to 10 are sent whether or not a letter went to field 1, so a tax
                    // code and months can be written with no code in field 1.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 602, 4, "CF", dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 602, 5, "N2", dettaglio.FamiliariPrimoFiglioMesiCarico);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 602, 6, "N2", dettaglio.FamiliariPrimoFiglioMin3anniGenFeb);
                    // "A07" is the string id for the percentage. It sits between fields 6 and 8
                    // and is used the same way on every dependant page, with PC, followed by the
                    // CB alternative flag in 8.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 602, "A07", "PC", dettaglio.FamiliariPrimoFiglioPercDetrazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 602, 8, "CB", dettaglio.FamiliariPrimoFiglioPercDetraAlternativa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 602, 9, "N2", dettaglio.FamiliariPrimoFiglioGennaioFebbraio);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 602, 10, "N2", dettaglio.FamiliariPrimoFiglioMarzo);

                    // Any one of the three flags is enough to write a letter for page 603; with
                    // all three false or null, field 1 is not written.
                    if (dettaglio.FamiliariAltroswFiglio == true || dettaglio.FamiliariAltroswAltroFamiliare == true || dettaglio.FamiliariAltroswDisabile == true)
                    {
                        string codcarico = "F";

                        // Later assignments override earlier ones, so the order of these lines
                        // sets the precedence D over A over F. Example: AltroswFiglio and
                        // AltroswAltroFamiliare true gives "A"; with AltroswDisabile also true,
                        // the result is "D".
                        if (dettaglio.FamiliariAltroswAltroFamiliare == true) codcarico = "A";

                        if (dettaglio.FamiliariAltroswDisabile == true) codcarico = "D";

                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 603, 1, "AN", codcarico);
                    }

                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 603, 4, "CF", dettaglio.FamiliariAltroCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 603, 5, "N2", dettaglio.FamiliariAltroMesiCarico);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 603, 6, "N2", dettaglio.FamiliariAltroMinore3AnniGenFeb);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 603, "A07", "PC", dettaglio.FamiliariAltroPercDetrazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 603, 8, "CB", dettaglio.FamiliariAltroPercDetraAlternativa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 603, 9, "N2", dettaglio.FamiliariAltroGennaioFebbraio);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 603, 10, "N2", dettaglio.FamiliariAltroMarzo);

                    // Dependants 4 to 9 are read by reflection. x runs from 4 to 9, each property
                    // name is the base name plus x with no padding (for example
                    // FamiliariAltroswFiglio4), and the page is 600 + x, so 604 to 609. All ten
                    // base names must exist with every suffix on Lddettaglio770: GetProperty
                    // returns null for an unknown name, and the chained GetValue would then throw.
                    for (int x = 4; x < 10; x++)
                    {
                        // as bool? gives the flag's value when the property holds a bool or bool?,
                        // and null otherwise, so a property of any other type counts as not set.
                        // The rule for writing a letter is the same as for page 603.
                        if (dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + x.ToString()).GetValue(dettaglio) as bool? == true || dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + x.ToString()).GetValue(dettaglio) as bool? == true || dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + x.ToString()).GetValue(dettaglio) as bool? == true)
                        {

                            string codcarico = "F";

                            // The same override order as on page 603 gives the precedence D over A
                            // over F for each numbered dependant.
                            if (dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + x.ToString()).GetValue(dettaglio) as bool? == true) codcarico = "A";

                            if (dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + x.ToString()).GetValue(dettaglio) as bool? == true) codcarico = "D";
                            infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 600 + x, 1, "AN", codcarico);
                        }

                        // The tax code is read with as string, so a non-string property would
                        // reach infofloppy as null.
                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 600 + x, 4, "CF", dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + x.ToString()).GetValue(dettaglio) as string);
                        // as int? gives a value only when the property holds a boxed int or int?;
                        // a property of another numeric type would arrive as null. The same rule
                        // holds for the decimal? percentage and the bool? flag below.
                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 600 + x, 5, "N2", dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + x.ToString()).GetValue(dettaglio) as int?);
                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 600 + x, 6, "N2", dettaglio.GetType().GetProperty("FamiliariAltroMinore3AnniGenFeb" + x.ToString()).GetValue(dettaglio) as int?);
                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 600 + x, "A07", "PC", dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + x.ToString()).GetValue(dettaglio) as decimal?);
                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 600 + x, 8, "CB", dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + x.ToString()).GetValue(dettaglio) as bool?);
                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 600 + x, 9, "N2", dettaglio.GetType().GetProperty("FamiliariAltroGennaioFebbraio" + x.ToString()).GetValue(dettaglio) as int?);
                        infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 600 + x, 10, "N2", dettaglio.GetType().GetProperty("FamiliariAltroMarzo" + x.ToString()).GetValue(dettaglio) as int?);

                    }


                    // Page 610, field 1 carries one family percentage per row, written after all
                    // the dependant pages.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, 610, 1, "PC", dettaglio.FamiiliariPercentualeFamiglieNumerose);

                    // Back to page 1 for the RimborsiBeni group from 701 to 713, whose Altro half
                    // starts with a tax code at 707.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 701, "NP", dettaglio.RimborsiBeniAnno);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 702, "NP", dettaglio.RimborsiBeniCodiceDetraibile);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 703, "NP", dettaglio.RimborsiBeniCodiceDeducibile);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 704, "VP", dettaglio.RimborsiBeniImporto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 705, "CF", dettaglio.RimborsiBeniCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 706, "CB", dettaglio.RimborsiBeniswDipendente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 707, "CF", dettaglio.RimborsiBeniCodiceFiscaleAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 708, "NP", dettaglio.RimborsiBeniAnnoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 709, "NP", dettaglio.RimborsiBeniCodiceDetraibileAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 710, "NP", dettaglio.RimborsiBeniCodiceDeducibileAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 711, "VP", dettaglio.RimborsiBeniImportoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 712, "CF", dettaglio.RimborsiBeniCodiceFiscaleSpesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 713, "CB", dettaglio.RimborsiBeniswDipendenteAltro);
                    // The ParticolariTipologie data comes as three code and amount pairs at 741 to
                    // 746, in the NP then VP pattern used for other code and amount pairs.
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 741, "NP", dettaglio.ParticolariTipologieCodice);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 742, "VP", dettaglio.ParticolariTipologieImporto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 743, "NP", dettaglio.ParticolariTipologieCodice2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 744, "VP", dettaglio.ParticolariTipologieImporto2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 745, "NP", dettaglio.ParticolariTipologieCodice3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivopercipiente, page, 746, "VP", dettaglio.ParticolariTipologieImporto3);

                    //Quadro C

                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 1, "N10", dettaglio.DatiPrevidenzialiMatricolaAzienda);
                    // The DC section starts with field 1 above and also uses page 1; its ids run
                    // from 1 to 65 and from 71 to 76, with the string id "A13" in slot 13.
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 2, "CB", dettaglio.DatiPrevidenzialiswINPS);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 3, "CB", dettaglio.DatiPrevidenzialiswAltroEnte);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 4, "VP", dettaglio.DatiPrevidenzialiImponibilePrevidenziale);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 5, "VP", dettaglio.DatiPrevidenzialiImponibileIVS);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 6, "VP", dettaglio.DatiPrevidenzialiContributiTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 7, "CB", dettaglio.DatiPrevidenzialiswTuttiMesiEMENS);
                    // found records whether any monthly flag is non-null. A month set explicitly
                    // to false counts, so a single false month is enough to write the month
                    // string.
                    Boolean found = false;
                    StringBuilder mesi = new StringBuilder();
                    // Builds a twelve-character string of '1' and '0' from
                    // DatiPrevidenzialiswUniemens01 to 12; x.ToString("00") gives the two-digit
                    // suffix. True becomes '1', and false or null becomes '0'. Example: January
                    // true, February false and the rest null give "100000000000" with found true;
                    // all twelve null give twelve zeros with found false, and field 8 is skipped.
                    for (int x = 1; x < 13; x++)
                    {
                        bool? value = dettaglio.GetType().GetProperty("DatiPrevidenzialiswUniemens" + x.ToString("00")).GetValue(dettaglio) as bool?;
                        if (value != null) found = true;
                        if (value == true) mesi.Append("1"); else mesi.Append("0");
                    }
                    // The twelve-character string goes with the CB12 tag, as do the other month
                    // strings in this section.
                    if (found) infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 8, "CB12", mesi.ToString());
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 9, "CF", dettaglio.INPDAPCodiceFiscaleAmministrazione);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 10, "AN", dettaglio.INPDAPCodiceIdentificativo);
                    // Field 11 is written as "X" only when NoiPaDichiarante is true; false or null
                    // writes nothing.
                    if (dettaglio.NoiPaDichiarante == true) infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 11, "AN", "X");

                    // The five INPDAP fund fields from 12 to 16 go with NP; slot 13 uses the
                    // string id "A13" instead of the number.
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 12, "NP", dettaglio.INPDAPCassaPensionistica);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, "A13", "NP", dettaglio.INPDAPCassaPrevidenziale);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 14, "NP", dettaglio.INPDAPCassaCredito);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 15, "NP", dettaglio.INPDAPCassaENPDEP);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 16, "NP", dettaglio.INPDAPCassaENAM);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 17, "DA", dettaglio.INPDAPAnnoRiferimento);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 18, "VP", dettaglio.INPDAPImponibilePensionistico);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 19, "VP", dettaglio.INPDAPContributiPensionistici);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 20, "VP", dettaglio.INPDAPContributiPensionisticiTrattenuti);
                    // From 18 onward, INPDAP amounts come mostly in threes per fund (imponibile,
                    // contributi, trattenuti). The TFR fields at 24 to 27 come as two imponibile
                    // and contributi pairs.
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 21, "VP", dettaglio.INPDAPImponibiliiTFS);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 22, "VP", dettaglio.INPDAPContributiTFS);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 23, "VP", dettaglio.INPDAPContributiTFSTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 24, "VP", dettaglio.INPDAPImponibileTFR);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 25, "VP", dettaglio.INPDAPContributiTFR);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 26, "VP", dettaglio.INPDAPImponibileTFRUltElem);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 27, "VP", dettaglio.INPDAPContributiTFRUltElem);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 28, "VP", dettaglio.INPDAPImponibileCassaCredito);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 29, "VP", dettaglio.INPDAPContributiCassaCredito);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 30, "VP", dettaglio.INPDAPContributiCassaCreditoTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 31, "VP", dettaglio.INPDAPImponibileENPDEP);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 32, "VP", dettaglio.INPDAPContributiENPDEP);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 33, "VP", dettaglio.INPDAPContributiENPDEPTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 34, "VP", dettaglio.INPDAPImponibileENAM);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 35, "VP", dettaglio.INPDAPContributiENAM);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 36, "VP", dettaglio.INPDAPContributiENAMTrattenuti);
                    // The builder and found are reset before each month loop; without the reset,
                    // the next string would continue after the previous twelve characters and
                    // found would carry over.
                    mesi = new StringBuilder();
                    found = false;
                    for (int x = 1; x < 13; x++)
                    {
                        bool? value = dettaglio.GetType().GetProperty("INPDAPUniemens" + x.ToString("00")).GetValue(dettaglio) as bool?;
                        if (value != null) found = true;
                        if (value == true) mesi.Append("1"); else mesi.Append("0");
                    }

                    // In this group, found controls field 37, INPDAPUniemensTutti, while the month
                    // string in field 38 is sent in every case, as twelve zeros when all months
                    // are null.
                    if (found) infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 37, "CB", dettaglio.INPDAPUniemensTutti);

                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 38, "CB12", mesi.ToString());
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 39, "CF", dettaglio.INPDAPCodiceFiscaleSoggetto);

                    mesi = new StringBuilder();
                    found = false;
                    for (int x = 1; x < 13; x++)
                    {
                        // INPDAPPeriodoDenuncia01 to 12 build field 40 in the same way; field 40
                        // is sent whatever the months hold.
                        bool? value = dettaglio.GetType().GetProperty("INPDAPPeriodoDenuncia" + x.ToString("00")).GetValue(dettaglio) as bool?;
                        if (value != null) found = true;
                        if (value == true) mesi.Append("1"); else mesi.Append("0");
                    }

                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 40, "CB12", mesi.ToString());
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 41, "CF", dettaglio.INPDAPCodiceFiscaleConguaglio);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 42, "VP", dettaglio.INPDAPImponibileConguaglio);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 43, "CF", dettaglio.CodiceFiscalePerDenuncia);
                    mesi = new StringBuilder();
                    found = false;
                    for (int x = 1; x < 13; x++)
                    {
                        // PeriodiRetributiviDenuncia01 to 12 build field 44, which is also sent
                        // whatever the months hold.
                        bool? value = dettaglio.GetType().GetProperty("PeriodiRetributiviDenuncia" + x.ToString("00")).GetValue(dettaglio) as bool?;
                        if (value != null) found = true;
                        if (value == true) mesi.Append("1"); else mesi.Append("0");
                    }
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 44, "CB12", mesi.ToString());
                    // The Collaboratori amounts from 45 to 48 are followed by the CB flag for all
                    // months at 49.
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 45, "VP", dettaglio.DatiPrevidCollaboratoriCompensi);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 46, "VP", dettaglio.DatiPrevidCollaboratoriContributiDovuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 47, "VP", dettaglio.DatiPrevidCollaboratoriContributiTratten);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 48, "VP", dettaglio.DatiPrevidCollaboratoriContributiVersati);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 49, "CB", dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens);
                    mesi = new StringBuilder();
                    found = false;
                    for (int x = 1; x < 13; x++)
                    {
                        // DatiPrevidenzialiswMesiCollab01 to 12 go to field 50, which, like field
                        // 8, is skipped when all twelve are null.
                        bool? value = dettaglio.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + x.ToString("00")).GetValue(dettaglio) as bool?;
                        if (value != null) found = true;
                        if (value == true) mesi.Append("1"); else mesi.Append("0");
                    }
                    if (found) infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 50, "CB12", mesi.ToString());
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 51, "AN", dettaglio.DatiPrevidenzialiTipoParasubordinato);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 52, "CF", dettaglio.DatiPrevidenzialiCodiceFiscalePPAA);
                    // The SociArtigiani dates use D6 and the INAIL dates D4, tags used nowhere
                    // else in this method; the AltriEnti and SociArtigiani amounts use VN instead
                    // of VP.
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 53, "D6", dettaglio.SociArtigianiInizio);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 54, "D6", dettaglio.SociArtigianiFine);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 55, "VN", dettaglio.SociArtigianiReddito);
                    // AltriEntiCodiceFiscale is the one tax code in this method sent with CN
                    // instead of CF.
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 56, "CN", dettaglio.AltriEntiCodiceFiscale);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 57, "AN", dettaglio.AltriEntiDenominazione);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 58, "AN", dettaglio.AltriEntiCodiceAzienda);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 59, "AN", dettaglio.AltriEntiCategoria);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 60, "VN", dettaglio.AltriEntiImponibile);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 61, "VN", dettaglio.AltriEntiContributiDovuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 62, "VN", dettaglio.AltriEntiContributiTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 63, "VN", dettaglio.AltriEntiContributiVersati);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 64, "CB", dettaglio.AltriEntiswAltriContributi);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 65, "VN", dettaglio.AltriEntiImportoAltriContributi);
                    // The INAIL fields from 71 to 76 close the DC section; ids 66 to 70 get no
                    // call.
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 71, "AN", dettaglio.INAILQualifica);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 72, "N11", dettaglio.INAILPAT);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 73, "D4", dettaglio.INAILDataInizio);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 74, "D4", dettaglio.INAILDataIFine);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 75, "AN", dettaglio.INAILCodiceComune);
                    infofloppy("DC", azienda.CodiceFiscale, progressivopercipiente, page, 76, "CB", dettaglio.INAILPersonaleViaggiante);

                    //Quadro F
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 801, "VP", dettaglio.TFRSommeAnno);
                    // The DF section starts at 801 above and runs to 920, all on page 1.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 802, "VP", dettaglio.TFRAccontiAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 803, "VP", dettaglio.TFRDetrazioniAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 804, "VP", dettaglio.TFRRitenuteAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 805, "VP", dettaglio.TFRRitenuteSospeseAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 806, "VP", dettaglio.TFRRitenuteAnniPrecedenti);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 807, "VP", dettaglio.TFRRitenuteAnniPrecedentiSospese);
                    // TFRQuoteSpettanti2122 goes with PC, as do the other percentages in DF.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 808, "PC", dettaglio.TFRQuoteSpettanti2122);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 809, "VP", dettaglio.TFRAccantonamentoAl2000);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 810, "VP", dettaglio.TFRAccantonamentoDal2001);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 811, "VP", dettaglio.TFRVersatoAlFondoAl2000);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 812, "VP", dettaglio.TFRVersatoAlFondoDal2001);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 813, "VP", dettaglio.TFRVersatoAlFondoDal2007);
                    // The relationship start and end dates go with DT, like the employment dates
                    // in DB.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 814, "DT", dettaglio.TFRDataInizioRapportoLavoro);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 815, "DT", dettaglio.TFRDataCessazioneRapportoLavoro);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 816, "VP", dettaglio.TFRQuotaEccedente);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 817, "NP", dettaglio.TFRGiorniSospensione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 818, "CB", dettaglio.TFRswTempoDeterminato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 819, "CF", dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);
                    // String ids "A20"/"B20" to "A22"/"B22" fill slots 820 to 822 between 819 and
                    // 823, each split into a years part with NP and a months part with N2. The
                    // same pattern covers 835 to 837, 857 to 859, 875 and 883.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A20", "NP", dettaglio.TFRAnniCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B20", "N2", dettaglio.TFRMesiCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A21", "NP", dettaglio.TFRAnnoConvenzionale);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B21", "N2", dettaglio.TFRMesiConvenzionale);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A22", "NP", dettaglio.TFRAnniPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B22", "N2", dettaglio.TFRMesiPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 823, "PC", dettaglio.TFRPercentualePartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 824, "VP", dettaglio.TFRIndennitaEquipollenteErogata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 825, "AN", dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                    // Rata and TipoRata go with NP here and in the matching groups at 842 to 843
                    // and 864 to 865.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 826, "NP", dettaglio.TFRIndennitaEquipollenteRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 827, "NP", dettaglio.TFRIndennitaEquipollenteTipoRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 828, "VP", dettaglio.TFRIndennitaEquipollenteAnniPrecedenti);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 829, "DA", dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 830, "VP", dettaglio.TFRAltreIndennitaErogate);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 831, "AN", dettaglio.TFRAltreIndennitaErogateTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 832, "VP", dettaglio.TFRAltreIndennitaErogateAnniPrecedenti);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 833, "DA", dettaglio.TFRAltreIndennitaAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 834, "CF", dettaglio.TFRAltreIndennitaCodFiscaleSostituto);
                    // "A35" to "B37" repeat the years and months split for the TFR2000 equivalent
                    // indemnity, in the same commisurazione, convenzionali, part time order as A20
                    // to B22.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A35", "NP", dettaglio.TFR2000IndEquipAnniCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B35", "N2", dettaglio.TFR2000IndEquipMesiCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A36", "NP", dettaglio.TFR2000IndEquipAnniConvenzionali);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B36", "N2", dettaglio.TFR2000IndEquipMesiConvenzionali);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A37", "NP", dettaglio.TFR2000IndEquipAnniPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B37", "N2", dettaglio.TFR2000IndEquipMesiiPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 838, "PC", dettaglio.TFR2000IndEquipPercentualePartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 839, "VP", dettaglio.TFR2000IndEquipAmmontareMaturato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 840, "VP", dettaglio.TFR2000IndEquipAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 841, "AN", dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 842, "NP", dettaglio.TFR2000IndEquipRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 843, "NP", dettaglio.TFR2000IndEquipTipoRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 844, "VP", dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 845, "DA", dettaglio.TFR2000IndEquipAnnoUltimaErogazione);
                    // The PC percentage at 847 sits between two VP amounts of the TFR2000 group.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 846, "VP", dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 847, "PC", dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 848, "VP", dettaglio.TFR2000IndEquipRiduzioniFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 849, "VP", dettaglio.TFR2000AltreIndenAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 850, "AN", dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 851, "VP", dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 852, "DA", dettaglio.TFR2000AltreIndenAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 853, "CF", dettaglio.TFR2000AltreIndenCodFiscSostituto);

                    // The TFR2001 group from 854 to 873 starts with two CB flags and the
                    // employer's tax code, then repeats the years and months split at "A57" to
                    // "B59".
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 854, "CB", dettaglio.TFR2001DatoreLavoro);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 855, "CB", dettaglio.TFR2001FondoTesoreria);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 856, "CF", dettaglio.TFR2001CFDatoreLavoro);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A57", "NP", dettaglio.TFR2001IndEquipAnniCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B57", "N2", dettaglio.TFR2001IndEquipMesiCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A58", "NP", dettaglio.TFR2001IndEquipAnniConvenzionali);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B58", "N2", dettaglio.TFR2001IndEquipMesiiConvenzionali);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A59", "NP", dettaglio.TFR2001IndEquipAnniPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B59", "N2", dettaglio.TFR2001IndEquipMesiPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 860, "PC", dettaglio.TFR2001IndEquipPercentualePartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 861, "VP", dettaglio.TFR2001IndEquipImportoMaturato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 862, "VP", dettaglio.TFR2001IndEquipAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 863, "AN", dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 864, "NP", dettaglio.TFR2001IndEquipAmmontareErogRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 865, "NP", dettaglio.TFR2001IndEquipAmmontareErogTipoRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 866, "VP", dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 867, "DA", dettaglio.TFR2001IndEquipAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 868, "VP", dettaglio.TFR2001IndEquipAmmontareDestinatoFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 869, "VP", dettaglio.TFR2001AltreIndenAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 870, "AN", dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 871, "VP", dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 872, "DA", dettaglio.TFR2001AltreIndenAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 873, "CF", dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);
                    // The FormaCapitale groups from 874 to 891 use "A75"/"B75" and "A83"/"B83" for
                    // years and months of contribution.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 874, "N1", dettaglio.FormaCapitaleNaturaIscritto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A75", "NP", dettaglio.FormaCapitaleAnniContribuzione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B75", "N2", dettaglio.FormaCapitaleMesiContribuzione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 876, "VP", dettaglio.FormaCapitaleAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 877, "AN", dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 878, "VP", dettaglio.FormaCapitaleAmmontareErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 879, "DA", dettaglio.FormaCapitaleAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 880, "CF", dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 881, "NP", dettaglio.FormaCapitaleCasella478);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 882, "NP", dettaglio.FormaCapitaleTFRDestinatoFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A83", "NP", dettaglio.FormaCapitale2001AnniContribuzione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B83", "N2", dettaglio.FormaCapitale2001MesiContribuzione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 884, "VP", dettaglio.FormaCapitale2001AmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 885, "AN", dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 886, "VP", dettaglio.FormaCapitale2001AmmontErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 887, "DA", dettaglio.FormaCapitale2001AnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 888, "VP", dettaglio.FormaCapitale2001RedditiGiaAssoggettati);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 889, "CB", dettaglio.FormaCapitale2001VecchiIscritti);
                    // FormaCapitaleRetribuzioneBiennio and FormaCapitaleAliquota close the
                    // FormaCapitale groups with a VP amount and a PC rate.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 890, "VP", dettaglio.FormaCapitaleRetribuzioneBiennio);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 891, "PC", dettaglio.FormaCapitaleAliquota);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 892, "VP", dettaglio.TFRRapportiCessatiErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 893, "VP", dettaglio.TFRRapportiCessatiTotaleImponibile);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 894, "VP", dettaglio.TFRDatiRiepilogativiRedditoRiferimento);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 895, "CB", dettaglio.TFRDatiRiepilogativiVedereIstruzioni);
                    // "A96"/"B96" and "A97"/"B97" split slots 896 and 897 into a PC rate and an AN
                    // clause, rather than years and months.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A96", "PC", dettaglio.TFRDatiRiepilogativiAliquota1);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B96", "AN", dettaglio.TFRDatiRiepilogativiClausola1);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "A97", "PC", dettaglio.TFRDatiRiepilogativiAliquota2);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, "B97", "AN", dettaglio.TFRDatiRiepilogativiClausola2);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 898, "VP", dettaglio.TFRDatiRiepilogativiRiduzioni);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 899, "VP", dettaglio.TFRDatiRiepilogativiTotaleImponibile);
                    // The summary amounts from 898 to 911 all go with VP and are sent as stored,
                    // with no total computed here.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 900, "VP", dettaglio.TFRDatiRiepilogativiImpostaComplessiva);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 901, "VP", dettaglio.TFRDatiRiepilogativiDetrazioniImposta);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 902, "VP", dettaglio.TFRDatiRiepilogativiDetrazioni200308);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 903, "VP", dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 904, "VP", dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 905, "VP", dettaglio.TFRDatiRiepilogativiRitenute);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 906, "VP", dettaglio.TFRDatiRiepilogativiRitenuteSospese);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 907, "VP", dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 908, "VP", dettaglio.TFRDatiRiepilogativiTassOrdAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 909, "VP", dettaglio.TFRDatiRiepilogativiCompensaz332003);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 910, "VP", dettaglio.TFRDatiRiepilogativiCompensazPost2007);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 911, "VP", dettaglio.TFRDatiRiepilogativiRivalAssoggettate);
                    // DetassazioneTFSCodDetr goes with AN; the two following amounts close the
                    // Detassazione group.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 912, "AN", dettaglio.DetassazioneTFSCodDetr);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 913, "VP", dettaglio.DetassazioneTFSAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 914, "VP", dettaglio.DetassazioneTFSTotale);
                    // Two tax codes at 915 and 916 are followed by percentages at 917 and 920; ids
                    // 918 and 919 get no call.
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 915, "CF", dettaglio.CodiceFiscaleDipendenteDeceduto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 916, "CF", dettaglio.CodiceFiscaleAventeDiritto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 917, "PC", dettaglio.QuotaSpettanteIndennitaErogate);
                    infofloppy("DF", azienda.CodiceFiscale, progressivopercipiente, page, 920, "PC", dettaglio.ImpostaSostitutivaSaldo);

                    //Quadro N
                    if (dettaglio.Rigo==1)
                    {
                        // Annotations go only into the record of the detail row whose Rigo is 1. A
                        // header with no such row gets none, and a header with two Rigo 1 rows
                        // gets them in both records. indice is both the DN field id and the count.
                        int indice = 1;

                        // Annotations keep the order of annotaz as GetDatiStampa returned it; no
                        // sort is applied.
                        foreach (Annotazioni770 ann in annotaz.Where(x=>x.IdTestata==testa.Id))
                        {
                            // At most 43 annotations fit: indice runs from 1 to 43, and anything
                            // after that is skipped while the loop still runs to the end. Example:
                            // 50 annotations for one header fill fields 1 to 43, and the last 7
                            // are left out.
                            if (indice < 44)
                            { 
                             infofloppy("DN", azienda.CodiceFiscale, progressivopercipiente, page, indice, "AN", ann.Codice);
                                indice++;
                              }
                        }

                    }

                    // recorddati is a class member, not a local; it is written to file770 here,
                    // and the current row markers are cleared only after this call returns.
                    scrivirecord(file770, recorddati);

                        // Null marks that no row is being written; the next row sets both fields
                        // again right after its intestarigocu call.
                        rigoattuale = null;
                        progressivoattuale = null;
                    }
                }
                }


            }
        }



    }
}
