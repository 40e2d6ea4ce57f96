/*
 * Writes the detail records of one company's yearly certifications into a telematic file, one
 * certification header at a time. Headers, detail lines and annotations are loaded once through
 * the provider and then matched in memory by IdTestata. For each header that passes the optional
 * selection, a D record is produced through FileTelematicoCURigoD2018. Each detail line is then
 * opened with intestarigocu, given its fields through infofloppy under the DB, DC, DF and DN
 * codes, and passed to scrivirecord. Building a line relies on class state: rigoattuale and
 * progressivoattuale mark the line in progress, recorddati is what scrivirecord receives, and
 * StringaStampa carries a progress message, so for each line the calls must go header first, then
 * fields, then the write.
 */
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Takes the company, the writer for the detail records, a signing date that is only
        /// forwarded to the D record, and an optional selection of certifications. azienda must not
        /// be null, because its Id, CodiceFiscale and name are read without checks. In this method
        /// file770 is used only by the scrivirecord call that ends each detail line;
        /// FileTelematicoCURigoD2018 is not given the writer. When idld is not null,
        /// TipoRettificaCU must also be set, because its Codice is read for every selected header.
        /// </summary>
        private void FileTelematicoCULD2021(Aziende azienda, StreamWriter file770, 
            DateTime? datafirmasostituto, ObservableCollection<InfoCud> idld)
        {
            // GetDatiStampa assigns all three variables through out parameters, so these empty
            // collections are replaced before any of them is read. After the call they hold the
            // provider's headers, detail lines and annotations for the company and year.
            ObservableCollection<Ldtestata770> elenco770 = new();
            ObservableCollection<Lddettaglio770> lddettaglio770 = new();
            ObservableCollection<Annotazioni770> persona = new();
            // The company's data for AnnoRedditi is loaded in a single call. Everything after it
            // works on these three in-memory collections and links a header to its detail lines
            // and annotations by comparing their IdTestata with the header's Id. The two null
            // arguments are forwarded unchanged. If the provider returns an empty header
            // collection, the loop below does not run and nothing is written.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out elenco770, out lddettaglio770, out persona);
            // Declared outside the loop and reassigned for each header, so it refers to the person
            // of the header being processed. It is typed as nullable, but its name is read a few
            // lines below without a check. The provider must therefore return a person for each
            // header that passes the selection, or the method stops with a NullReferenceException.
            PercipienteStampa? percipiente = null;
            // The company's tax data is read once per call and passed unchanged to the D record of
            // every header, so it is the same for all certifications of the company.
            AziendaStampa datitributari = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
            // Headers are processed in ascending Progressivo order, whatever order the provider
            // returns them in. OrderBy is a stable sort, so two headers with the same progressive
            // keep their relative order from elenco770. For example, headers with progressives 3,
            // 1 and 2 are written as 1, 2, 3, and every record of header 1 comes before any record
            // of header 2.
            foreach (var item in elenco770.OrderBy(x => x.Progressivo))
            {
                // When a selection is given, a certification is processed only if the selection
                // holds an entry with bridator Id. A null selection means every certification of the
                // company is written. An empty selection matches nothing, so it writes no records
                // at all.
                if (idld != null && idld.FirstOrDefault(x => x.IdTestata == item.Id) == null)
                    continue;

                // Local copy of the header's progressive. It is the third argument of every field
                // call for this header's detail lines. The same value, item.Progressivo, is passed
                // directly to the D record and to intestarigocu, so all records of one
                // certification carry one progressive.
                int progressivodepositante = item.Progressivo;
                // Each header looks up its own person by IdAnagrafica and year, so two headers for
                // the same person cause two lookups.
                percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);
                // StringaStampa is a shared property rewritten for each header. After the loop it
                // keeps the message of the last header processed. The message puts a space between
                // the company name and the person name.
                StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                // For a selection whose correction code is not "R", the header takes bridator Entratel
                // progressive from the selected entry. The filter above guarantees the entry
                // exists, so "ild" is not null here. With no selection, or with code "R", the
                // overload without that progressive is used.
                if (idld != null && TipoRettificaCU.Codice != "R")
                {
                    // FirstOrDefault takes the first match. If the selection holds more than one
                    // entry for the same header Id, the ProgressivoEntratel of the earliest one is
                    // used and the rest are ignored.
                    InfoCud ild = idld.FirstOrDefault(x => x.IdTestata == item.Id);
                    // Both branches pass the same company, person, header, tax data, progressive
                    // and signing date, with null in the fourth position. The only difference is
                    // the trailing ProgressivoEntratel taken from the selected entry.
                    FileTelematicoCURigoD2018(azienda, percipiente, item, null, datitributari, item.Progressivo, datafirmasostituto, ild.ProgressivoEntratel);
                }
                else
                    FileTelematicoCURigoD2018(azienda, percipiente, item, null, datitributari, item.Progressivo, datafirmasostituto);
                // With a selection and correction code "A", only the D record of each selected
                // header is produced. The continue skips every detail line, so no DB, DC, DF or DN
                // field is set and scrivirecord is not called for that header. "A" is not "R", so
                // this D record uses the overload with ProgressivoEntratel. Without a selection
                // the code is not consulted and detail lines are written.
                if (idld != null && TipoRettificaCU.Codice == "A")
                    continue;
                // Only detail lines whose IdTestata matches this header are taken, in ascending
                // Rigo order. A header with no detail lines still gets its D record but no further
                // record. For example, lines with Rigo 2 and 1 are written as 1 then 2, and the
                // annotations go only with the line whose Rigo is 1.
                foreach (var rigo770 in lddettaglio770.Where(x => x.IdTestata == item.Id).OrderBy(x => x.Rigo))
                {
                    // Set to 1 for each detail line and not changed afterwards in this method, so
                    // every DB, DC and DF field of the line is passed with module 1. Only the
                    // dependant blocks replace this argument, with the fixed values 601 to 610.
                    int progressivoritenutari = 1;
                    // Called with record type "G", the company tax code, the line number and the
                    // header progressive before any field of the line is set. The field calls that
                    // follow and the closing scrivirecord belong to the line opened here.
                    intestarigocu("G", azienda.CodiceFiscale, rigo770.Rigo, item.Progressivo);
                    // rigoattuale and progressivoattuale are class fields that mark the line being
                    // built. They are set here, before the first field call, and set back to null
                    // only after scrivirecord. They are therefore non-null exactly while this
                    // line's fields are being set. If a call in between throws, they keep the
                    // values of the failed line.
                    rigoattuale = rigo770.Rigo;
                    progressivoattuale = item.Progressivo;

                    // Each field is given bridator record section ("DB" here), the company tax code,
                    // the certification progressive, the module or block number, the field number
                    // and a format code. The format code ("VP", "N3", "DT", "CB", "AN", "CF",
                    // "PC", "DA" and so on) must match the type of the value that follows it.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 1, "VP", rigo770.RedditiDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 2, "VP", rigo770.RedditiDetrazioniTempoDeterminato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 3, "VP", rigo770.RedditiPensione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 4, "VP", rigo770.RedditiAssimilati);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 5, "VP", rigo770.AssegniConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 6, "N3", rigo770.GiorniDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 7, "N3", rigo770.GiorniPensione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 8, "DT", rigo770.DataInizioRapportoLavoro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 9, "DT", rigo770.DataFineRapportoLavoro);
                    // Flags such as swInForza3112 go as CB, but not every property whose name
                    // starts with sw uses that code. swPeriodiParticolari goes as N1 here,
                    // sw730Rettificativo later goes as NP, and the under-three marks of the
                    // dependants go as N2. The format code follows the value being written, not
                    // the name of the property.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 10, "CB", rigo770.swInForza3112);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 11, "N1", rigo770.swPeriodiParticolari);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 12, "VP", rigo770.RedditiInFranchi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 13, "N3", rigo770.GiorniPrimoSemestre);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 14, "N3", rigo770.GiorniSecondoSemestre);
                    // Fields 21 to 36 are amounts, all passed as VP: withholdings and regional and
                    // municipal surcharges for the year, then, from 30, the suspended amounts, as
                    // the property names show.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 21, "VP", rigo770.RitenuteIrpef);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 22, "VP", rigo770.AddizionaleRegionale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 23, "VP", rigo770.AddizionaleRegionaleAnnoPrecedente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 24, "VP", rigo770.AddizionaleRegionaleRapportiCessati);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 25, "VP", rigo770.AddizionaleComunaleSaldoAnnoPrecedente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 26, "VP", rigo770.AddizionaleComunaleAcconto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 27, "VP", rigo770.AddizionaleComunaleSaldo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 28, "VP", rigo770.AddizionaleComunaleRapportiCessati);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 29, "VP", rigo770.AddizionaleComunaleAccontoAnnoSuccessivo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 30, "VP", rigo770.RitenuteIrpefSospese);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 31, "VP", rigo770.AddizionaleRegionaleSospesa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 32, "VP", rigo770.AddizionaleRegionaleSospesaPerTrattenute);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 33, "VP", rigo770.AddizionaleComunaleSospesaAcconto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 34, "VP", rigo770.AddizionaleComunaleSospesaSaldo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 35, "VP", rigo770.AddizionaleComunaleSospesaTratSaldo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 36, "VP", rigo770.AddizionaleComunaleSospesaTratAcconto);
                    // Fields 51 to 55 use mixed codes: 51 is alphanumeric, 52 a flag, and 54 and
                    // 55 numeric. Field 53 is not passed.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 51, "AN", rigo770.AssistenzaFiscaleEsitoConguagli);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 52, "CB", rigo770.AssistenzaFiscaleswDiretta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 54, "NP", rigo770.Integrativo730);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 55, "NP", rigo770.sw730Rettificativo);
                    // From 61 to 133 the fields come in groups that start on a number ending in 1.
                    // A group holds up to four amounts, sometimes followed by a region code as N2
                    // (75), a municipality code as AN (85, 125) or a flag as CB (123, 128). Going
                    // by the property names, the four amounts give the withheld, refunded, not
                    // withheld and not refunded figures for one kind of tax.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 61, "VP", rigo770.SaldoIrpefAPDichImpostaTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 62, "VP", rigo770.SaldoIrpefAPDichImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 63, "VP", rigo770.SaldoIrpefAPDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 64, "VP", rigo770.SaldoIrpefAPDichNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 71, "VP", rigo770.AddRegionaleAPDichImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 72, "VP", rigo770.AddRegionaleAPDichImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 73, "VP", rigo770.AddRegionaleAPDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 74, "VP", rigo770.AddRegionaleAPDichNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 75, "N2", rigo770.AddRegionaleAPDichCodiceRegione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 81, "VP", rigo770.SaldoAddComunAPDichImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 82, "VP", rigo770.SaldoAddComunAPDichImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 83, "VP", rigo770.SaldoAddComunAPDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 84, "VP", rigo770.SaldoAddComunAPDichNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 85, "AN", rigo770.SaldoAddComunAPDichCodiceComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 91, "VP", rigo770.CedolareDichiaranteImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 92, "VP", rigo770.CedolareDichiaranteImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 93, "VP", rigo770.CedolareSeccaDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 94, "VP", rigo770.CedolareSeccaDichNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 101, "VP", rigo770.ImpSostPremiProdDichImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 102, "VP", rigo770.ImpostaSostPremiDichNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 111, "VP", rigo770.AccontoTassSepDichImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 112, "VP", rigo770.AccontoTassSeparataDichNonTrattenuto);
                    // Fields 121 to 128 are the two instalments and their flags for IRPEF, the
                    // municipal surcharge and the flat-rate rental tax. Fields 131 to 133 hold
                    // suspended instalments, 141 to 153 instalment and correction interest split
                    // by state, region and municipality, and 161 to 166 the suspended assistance
                    // amounts.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 121, "VP", rigo770.PrimoAccontoIrpef);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 122, "VP", rigo770.SecondoAccontoIrpef);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 123, "CB", rigo770.swMinorAccontoIrpefDichiarante);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 124, "VP", rigo770.AccontoAddizComDichImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 125, "AN", rigo770.AccontoAddizComDichCodiceComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 126, "VP", rigo770.CedolareSeccaPrimaRataAcconto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 127, "VP", rigo770.CedolareSeccaSecondaRataAcconto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 128, "CB", rigo770.swMinorAccontoCedolareDichiarante);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 131, "VP", rigo770.AccontiSospesi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 132, "VP", rigo770.AccontoAddizionaleComunaleSospeso);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 133, "VP", rigo770.CedolareSeccaAccontiSospesi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 141, "VP", rigo770.InteressiRateazioneErario);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 142, "VP", rigo770.InteressiRateazioneRegione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 143, "VP", rigo770.InteressiRateazioneComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 151, "VP", rigo770.InteressiRettificaErario);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 152, "VP", rigo770.InteressiRettificaRegione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 153, "VP", rigo770.InteressiRettificaComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 161, "VP", rigo770.AssistenzaFiscaleSospesaSaldo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 162, "VP", rigo770.AssistenzaFiscaleSospesaRegionale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 163, "VP", rigo770.AssistenzaFiscaleSospesaComunale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 164, "VP", rigo770.AssistenzaFiscaleSospesaTassazioneSep);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 165, "VP", rigo770.AssistenzaFiscaleSospesaImpSost);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 166, "VP", rigo770.AssistenzaFiscaleSospesaCedolareLocaz);
                    // Fields 261 to 333 repeat the layout of 61 to 133 for the spouse, with the
                    // field number raised by 200 and the same format code. For example, the
                    // taxpayer's first IRPEF instalment is field 121 and the spouse's is 321; the
                    // taxpayer's region code is 75 and the spouse's is 275, both N2.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 261, "VP", rigo770.SaldoIrpefAPConiugeImpostaTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 262, "VP", rigo770.SaldoIrpefAPConiugeImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 263, "VP", rigo770.SaldoIrpefAPConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 264, "VP", rigo770.SaldoIrpefAPConiugeNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 271, "VP", rigo770.AddRegionaleAPConiugeImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 272, "VP", rigo770.AddRegionaleAPConiugeImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 273, "VP", rigo770.AddRegionaleAPConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 274, "VP", rigo770.AddRegionaleAPConiugeNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 275, "N2", rigo770.AddRegionaleAPConiugeCodiceRegione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 281, "VP", rigo770.SaldoAddComunAPConiugeImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 282, "VP", rigo770.SaldoAddComunAPConiugeImportoRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 283, "VP", rigo770.SaldoAddComunAPConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 284, "VP", rigo770.SaldoAddComunAPConiugeNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 285, "AN", rigo770.SaldoAddComunAPConiugeCodiceComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 291, "VP", rigo770.CedolareConiugeImpostaTrat);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 292, "VP", rigo770.CedolareSeccaConiugeImpRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 293, "VP", rigo770.CedolareSeccaConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 294, "VP", rigo770.CedolareSeccaConiugeNonRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 301, "VP", rigo770.ImpSostPremiProdConiugeImportoTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 302, "VP", rigo770.ImpostaSostPremiConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 311, "VP", rigo770.AccontoTassSepConiugeImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 312, "VP", rigo770.AccontoTassSeparataConiugeNonTrattenuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 321, "VP", rigo770.PrimoAccontoIrpefConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 322, "VP", rigo770.SecondoAccontoIrpefConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 323, "CB", rigo770.swMinorAccontoIrpefConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 324, "VP", rigo770.AccontoAddizComConiugeImpostaTrattenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 325, "AN", rigo770.AccontoAddizComConiugeCodiceComune);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 326, "VP", rigo770.CedolareSeccaPrimaRataAccontoConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 327, "VP", rigo770.CedolareSeccaSecondaRataAccontoConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 328, "CB", rigo770.swMinorAccontoCedolareConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 331, "VP", rigo770.AccontiSospesiConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 332, "VP", rigo770.AccontoAddizionaleComunaleSospesoConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 333, "VP", rigo770.CedolareSeccaAccontiSospesiConiuge);
                    // Fields 341 to 352 hold six pairs. Each odd number carries a code as NP and
                    // the next even number carries its amount as VP, so 341 goes with 342, 343
                    // with 344, and so on up to 351 with 352.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 341, "NP", rigo770.CodiceOnere1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 342, "VP", rigo770.ImportoOnere1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 343, "NP", rigo770.CodiceOnere2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 344, "VP", rigo770.ImportoOnere2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 345, "NP", rigo770.CodiceOnere3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 346, "VP", rigo770.ImportoOnere3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 347, "NP", rigo770.CodiceOnere4);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 348, "VP", rigo770.ImportoOnere4);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 349, "NP", rigo770.CodiceOnere5);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 350, "VP", rigo770.ImportoOnere5);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 351, "NP", rigo770.CodiceOnere6);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 352, "VP", rigo770.ImportoOnere6);
                    // Fields 361 to 376 are amounts for gross tax, the family, employment, charge
                    // and rent deductions and credits, the total of deductions and the net tax,
                    // all passed as VP.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 361, "VP", rigo770.ImpostaLorda);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 362, "VP", rigo770.DetrazioniFamiliari);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 363, "VP", rigo770.DetrazioniFamiglieNumerose);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 364, "VP", rigo770.CreditoFamiglieNumerose);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 365, "VP", rigo770.CreditoFamiglieNumeroseNonRiconosciuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 366, "VP", rigo770.CreditoFamiglieNumeroseRecuperato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 367, "VP", rigo770.DetrazioniLavoroDipendente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 368, "VP", rigo770.UlterioreDetrazioneDL32020);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 369, "VP", rigo770.DetrazioniOneri);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 370, "VP", rigo770.DetrazioniCanoniLocazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 371, "VP", rigo770.CreditoPerCanoni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 372, "VP", rigo770.CreditoPerCanoniNonRiconosciuto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 373, "VP", rigo770.CreditoPerCanoniRecuperato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 374, "VP", rigo770.TotaleDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 375, "VP", rigo770.ImpostaNetta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 376, "VP", rigo770.CreditoImpostaEstero);
                    // In the foreign-income data the country code goes as N3 and the year as DA,
                    // while the income and tax amounts around them are VP.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 377, "N3", rigo770.CodiceEstero);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 378, "DA", rigo770.AnnoRedditoEstero);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 379, "VP", rigo770.RedditoEstero);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 380, "VP", rigo770.ImpostaEstero);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 381, "VP", rigo770.CreditoApeUtilizzato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 382, "VP", rigo770.CreditoApeRimborsato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 383, "VP", rigo770.CompensoCompartoSicurezza);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 384, "VP", rigo770.DetrazioneCompartoSicurezza);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 385, "VP", rigo770.DetrazioneNoCompartoSicurezza);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 384, "VP", rigo770.CompensoCompartoSicurezzaAP);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 385, "VP", rigo770.DetrazioneCompartoSicurezzaAP);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 386, "VP", rigo770.DetrazioneNoCompartoSicurezzaAP);
                    // Fields 391 to 410 form four parallel blocks: two for the bonus and two for
                    // the treatment. Each block has a one-digit code as N1 followed by three or
                    // four amounts as VP. The Altro variants end with a tax code as CF, at 399 for
                    // the bonus and at 410 for the treatment.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 391, "N1", rigo770.CodiceBonus);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 392, "VP", rigo770.BonusErogato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 393, "VP", rigo770.BonusNonErogato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 394, "VP", rigo770.BonusRecuperato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 395, "N1", rigo770.CodiceBonusAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 396, "VP", rigo770.BonusErogatoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 397, "VP", rigo770.BonusNonErogatoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 398, "VP", rigo770.BonusRecuperatoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 399, "CF", rigo770.CodiceFiscaleBonusAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 400, "N1", rigo770.CodiceTrattamento);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 401, "VP", rigo770.TrattamentoErogato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 402, "VP", rigo770.TrattamentoNonErogato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 403, "VP", rigo770.TrattamentoRecuperatoNoRate);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 404, "VP", rigo770.TrattamentoRecuperatoRateizzato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 405, "N1", rigo770.CodiceTrattamentoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 406, "VP", rigo770.TrattamentoErogatoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 407, "VP", rigo770.TrattamentoNonErogatoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 408, "VP", rigo770.TrattamentoRecuperatoNoRateAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 409, "VP", rigo770.TrattamentoRecuperatoRateizzatoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 410, "CF", rigo770.TrattamentoCodiceFiscale);
                    // Fields 411 to 427 describe supplementary pension contributions: amounts as
                    // VP, the enrolment date at 415 as DT, counts as NP, and four tax codes as CF
                    // from 424 to 427. Field 414 is not passed.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 411, "NP", rigo770.PrevidenzaComplementare);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 412, "VP", rigo770.ContibutiPrevCompEsclPunti1e2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 413, "VP", rigo770.ContibutiPrevCompNonEsclPunti1e2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 415, "DT", rigo770.DataIscrizioneFondo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 416, "VP", rigo770.ContibutiPrevCompPrimaOccupazAnno);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 417, "VP", rigo770.ContibutiPrevCompEccedenti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 418, "VP", rigo770.ContibutiPrevCompPrimaOccupazTotale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 419, "VP", rigo770.Differenziale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 420, "NP", rigo770.AnniResidui);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 421, "VP", rigo770.PrevCompFamiliariACarico);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 422, "VP", rigo770.PrevCompFamiliariACaricoDedotti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 423, "VP", rigo770.PrevCompFamiliariACaricoNonDedotti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 424, "CF", rigo770.CodiceFiscFamiliareACarico);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 425, "CF", rigo770.PrevidenzaCompCodiceFiscale1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 426, "CF", rigo770.PrevidenzaCompCodiceFiscale2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 427, "CF", rigo770.PrevidenzaCompCodiceFiscale3);
                    // Fields 431 to 444 cover deductible charges: a total, three code and amount
                    // pairs from 432 to 437, more amounts, a tax code at 443 and a flag at 444.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 431, "VP", rigo770.TotaleOneriEsclusiPunti1e2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 432, "NP", rigo770.CodiceOnereDeducibile1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 433, "VP", rigo770.ImportoOnereDeducibile1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 434, "NP", rigo770.CodiceOnereDeducibile2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 435, "VP", rigo770.ImportoOnereDeducibile2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 436, "NP", rigo770.CodiceOnereDeducibile3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 437, "VP", rigo770.ImportoOnereDeducibile3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 438, "VP", rigo770.OneriDeducibiliSommeRestituite);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 439, "VP", rigo770.OneriDeducibiliResiduoAnnoPrecedente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 440, "VP", rigo770.TotaleOneriNoEsclusiPunti1e2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 441, "NP", rigo770.ContributiEntiAssistenzialiDedotti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 442, "VP", rigo770.ContributiEntiAssistenzialiNonDedotti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 443, "CF", rigo770.CodiceFiscaleEnti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 444, "CB", rigo770.AssicurazioniSanitarie);
                    // From 455 to 476 the fields are mostly amounts as VP, with a day count as N3
                    // at 458, a year as DA at 466, a flag as CB at 472 and a free code as AN at
                    // 473. Fields 460 and 477 are not passed.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 455, "VP", rigo770.ContrTrattPensFrontalieri);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 456, "VP", rigo770.RedditiFrontalieriTD);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 457, "VP", rigo770.CampionePensioneOrfani);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 458, "N3", rigo770.GiorniMarittimi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 459, "VP", rigo770.AltriRedditi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 461, "VP", rigo770.PeriodoPensione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 462, "NP", rigo770.RedditiEsentiCodice);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 463, "VP", rigo770.RedditiEsenti);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 464, "NP", rigo770.RedditiEsentiCodice2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 465, "VP", rigo770.RedditiEsenti2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 466, "DA", rigo770.AnnoBonusStockOption);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 467, "NP", rigo770.EccedenzaBonusStockOption);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 468, "NP", rigo770.RitenuteBonusStockOption);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 469, "VP", rigo770.IrpefPost2802AnnoPrec);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 470, "VP", rigo770.IrpefPost2802);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 471, "VP", rigo770.IrpefDaVersare);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 472, "CB", rigo770.ApplicazioneMaggioreRitenuta);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 473, "AN", rigo770.CasiParticolari);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 474, "VP", rigo770.ErogazioneNatura);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 475, "VP", rigo770.AltriDatiSommeRestituite);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 476, "VP", rigo770.PremioMarzo2020);
                    // Fields 478 to 495 describe income taxed by title: a flag and two amounts,
                    // then totals, a cause code, a title as AN, a rate as PC, days as N3, start
                    // and end dates as DT, and a tax code as CF.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 478, "CB", rigo770.ClausolaSalvaguardiaSostReddito);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 479, "VP", rigo770.ClausolaSalvaguardiaRedditoPercepito);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 480, "VP", rigo770.ClausolaSalvaguardiaRedditoContrattuale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 481, "VP", rigo770.TitoloImpostaTotaleRedditi);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 482, "VP", rigo770.TitoloImpostaTotaleRitenute);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 483, "VP", rigo770.TitoloImpostaTotaleIrpefSospesa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 484, "NP", rigo770.TitoloImpostaCausale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 485, "VP", rigo770.TitoloImpostaRedditiAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 486, "AN", rigo770.TitoloImpostaTitolo);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 487, "VP", rigo770.TitoloImpostaRitenuteAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 488, "VP", rigo770.TitoloImpostaRitenuteSospeseAltro);
                    // Some positions are passed as strings instead of numbers, so infofloppy
                    // accepts both forms. Here "A89" and "B89" are called between fields 488 and
                    // 490, the first with the years as NP and the second with the months as N2.
                    // The same A and B prefix on a shared two-digit suffix appears again as A07 in
                    // the dependant blocks, A13 in DC and the A20 to B97 pairs in DF.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A89", "NP", rigo770.TitoloImpostaAnniPartecipazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B89", "N2", rigo770.TitoloImpostaMesiPartecipazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 490, "PC", rigo770.TitoloImpostaAliquota);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 491, "VP", rigo770.TitoloImpostaAnticReintegrate);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 492, "N3", rigo770.TitoloImpostaGiorni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 493, "DT", rigo770.TitoloImpostaInizio);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 494, "DT", rigo770.TitoloImpostaFine);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 495, "CF", rigo770.TitoloImpostaCodiceFiscale);
                    // Fields 496 to 501 are six amounts as VP. Fields 561 to 566 later repeat the
                    // same six properties with the Altro suffix, with the number raised by 65, so
                    // LSUQuotaEsente is 496 and LSUQuotaEsenteAltro is 561.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 496, "VP", rigo770.LSUQuotaEsente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 497, "VP", rigo770.LSUQuotaImponibile);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 498, "VP", rigo770.LSURitenuteIrpef);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 499, "VP", rigo770.LSUAddizionaleRegionale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 500, "VP", rigo770.LSUIrpefSospesa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 501, "VP", rigo770.LSUAddizionaleRegionaleSospesa);
                    // Fields 511 to 526 describe separately taxed income: amounts as VP and a year
                    // as DA at 519. Fields 517 and 518 are not passed.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 511, "VP", rigo770.TassSeparataCompensiDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 512, "VP", rigo770.TassSeparataCompensiNoDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 513, "VP", rigo770.TassSeparataRitenute);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 514, "VP", rigo770.TassSeparataRitenuteSospese);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 515, "VP", rigo770.TassSeparataSicurezza);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 516, "VP", rigo770.TassSeparataSicurezzaDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 519, "DA", rigo770.TassSeparataAnnoSuccessione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 520, "VP", rigo770.TassSeparataCompensiAltroDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 521, "VP", rigo770.TassSeparataCompensiAltroNoDetrazioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 522, "VP", rigo770.TassSeparataRitentuteAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 523, "VP", rigo770.TassSeparataRitentuteAltroSospese);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 524, "VP", rigo770.TassSeparataDetrazioniAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 525, "VP", rigo770.TassSeparataPeriodoImpostaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 526, "VP", rigo770.TassSeparataCodiceFiscaleAltro);
                    // Fields 531 to 554: five amounts, a tax code at 536, a one-digit type as N1
                    // at 537, five reconciled incomes from 538 to 542, then the other subject's
                    // withholdings, surcharges and exempt income up to 554.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 531, "VP", rigo770.RedditoCompresoPunto1);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 532, "VP", rigo770.RedditoCompresoPunto2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 533, "VP", rigo770.RedditoCompresoPunto3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 534, "VP", rigo770.RedditoCompresoPunto4);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 535, "VP", rigo770.RedditoCompresoPunto5);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 536, "CF", rigo770.CodiceFiscaleAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 537, "N1", rigo770.TipoPassaggio);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 538, "VP", rigo770.RedditoConguagliato);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 539, "VP", rigo770.RedditoConguagliato2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 540, "VP", rigo770.RedditoConguagliato3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 541, "VP", rigo770.RedditoConguagliato4);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 542, "VP", rigo770.RedditoConguagliato5);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 543, "VP", rigo770.RitenuteAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 544, "VP", rigo770.AddizionaleRegionaleAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 545, "VP", rigo770.AddizionaleComunaleAccontoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 546, "VP", rigo770.AddizionaleComunaleSaldoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 547, "VP", rigo770.RitenuteSospeseAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 548, "VP", rigo770.AddizionaleRegionaleSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 549, "VP", rigo770.AddizionaleComunaleAccontoSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 550, "VP", rigo770.AddizionaleComunaleSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 551, "VP", rigo770.RedditiEsentiCodice1Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 552, "VP", rigo770.RedditiEsentiAmmontare1Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 553, "VP", rigo770.RedditiEsentiCodice2Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 554, "VP", rigo770.RedditiEsentiAmmontare2Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 561, "VP", rigo770.LSUQuotaEsenteAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 562, "VP", rigo770.LSUQuotaImponibileAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 563, "VP", rigo770.LSURitenuteIrpefAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 564, "VP", rigo770.LSUAddizionaleRegionaleAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 565, "VP", rigo770.LSUIrpefSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 566, "VP", rigo770.LSUAddizionaleRegionaleSospesaAltro);
                    // Fields 571 to 581 form the first block: a code as N1 at 571 and amounts as
                    // VP up to 581. The second block, 591 to 601, repeats the same properties with
                    // the suffix 2 and the number raised by 20. So PremiCodice is 571 and
                    // PremiCodice2 is 591, and PremiBenefitLaurea is 581 and PremiBenefit2Laurea
                    // is 601.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 571, "N1", rigo770.PremiCodice);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 572, "VP", rigo770.PremiAssoggettati);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 573, "VP", rigo770.PremiBenefit);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 574, "VP", rigo770.PremiBenefitPensioneComp);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 575, "VP", rigo770.PremiBenefitAssistenzaSanitaria);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 576, "VP", rigo770.ImpostaSostitutiva);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 577, "VP", rigo770.ImpostaSostitutivaSospesa);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 578, "VP", rigo770.PremiTassazioneOrdinaria);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 579, "VP", rigo770.PremiBenefitArticolo51);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 580, "VP", rigo770.PremiBenefitNatura);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 581, "VP", rigo770.PremiBenefitLaurea);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 591, "N1", rigo770.PremiCodice2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 592, "VP", rigo770.PremiAssoggettati2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 593, "VP", rigo770.PremiBenefit2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 594, "VP", rigo770.PremiBenefitPensioneComp2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 595, "VP", rigo770.PremiBenefitAssistenzaSanitaria2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 596, "VP", rigo770.ImpostaSostitutiva2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 597, "VP", rigo770.ImpostaSostitutivaSospesa2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 598, "VP", rigo770.PremiTassazioneOrdinaria2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 599, "VP", rigo770.PremiBenefit2Articolo51);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 600, "VP", rigo770.PremiBenefit2Natura);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 601, "VP", rigo770.PremiBenefit2Laurea);
                    // Fields 611 to 620 give another subject's data: two amounts, a tax code at
                    // 613, a code as N1 at 614 and amounts up to 620. Then come 631 and 632, and
                    // 641 to 643 with a tax code and two flags, the last DB fields passed with
                    // module 1 before the dependants.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 611, "VP", rigo770.DaSostitutivaAOrdinariaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 612, "VP", rigo770.DaOrdinariaASostitutivaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 613, "CF", rigo770.PremiCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 614, "N1", rigo770.PremiCodiceAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 615, "VP", rigo770.PremiAssoggettatiAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 616, "VP", rigo770.PremiBenefitAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 617, "VP", rigo770.ImpostaSostitutivaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 618, "VP", rigo770.ImpostaSostitutivaSospesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 619, "VP", rigo770.PremiTassazioneOrdinariaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 620, "VP", rigo770.PremiBenefitArticolo51Altro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 631, "VP", rigo770.PremiBenefitFormePensAP);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 632, "VP", rigo770.PremiBenefitCtrAssistAP);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 641, "CF", rigo770.OperazioniStraordinarieCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 642, "CB", rigo770.OperazioniStraordinarieVedereIstruzioni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 643, "CB", rigo770.OperazioniStraordinarieNonContinuativo);
                    // The dependant blocks put a fixed block number in place of
                    // progressivoritenutari: 601 for the spouse, 602 for the first child, 603 to
                    // 609 for the other dependants and 610 for the large-family percentage. Within
                    // a dependant block the fields are 1, 4, 5, 6, A07 and 8; the spouse block
                    // uses only 1, 4 and 5. This position differs from DB field 601, passed above
                    // with module 1.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 601, 1, "CB", rigo770.FamiliariswConiuge);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 601, 4, "CF", rigo770.FamiliariConiugeCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 601, 5, "N2", rigo770.FamiliariConiugeMesiCarico);
                    // The type of the first child is written only when one of bridator flags is true.
                    // "D" (disabled) takes precedence over "F". For example, both flags true gives
                    // "D".
                    if (rigo770.FamiliariswPrimoFiglio == true || rigo770.FamiliariswPrimoFiglioDisabile == true)
                    {
                        infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 602, 1, "AN", rigo770.FamiliariswPrimoFiglioDisabile == true ? "D" : "F");
                    }
                    // The first child's tax code, months, under-three mark, percentage and
                    // alternative flag are passed whether or not the type field above was written.
                    // When both flags are false or null, only the type field is left out.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 602, 4, "CF", rigo770.FamiliariPrimoFiglioCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 602, 5, "N2", rigo770.FamiliariPrimoFiglioMesiCarico);
                    // The under-three mark goes as N2, the deduction percentage under the string
                    // position "A07" as PC, and the alternative-percentage flag at field 8 as CB.
                    // Blocks 603 to 609 follow the same pattern.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 602, 6, "N2", rigo770.FamiliariPrimoFiglioswMinore3anni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 602, "A07", "PC", rigo770.FamiliariPrimoFiglioPercDetrazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 602, 8, "CB", rigo770.FamiliariPrimoFiglioPercDetraAlternativa);
                    // The other dependant's type is chosen by later assignments overriding earlier
                    // ones, so "D" beats "A" and "A" beats "F". With only the child flag true the
                    // type is "F"; with the child and other-relative flags true it is "A"; any
                    // combination that includes the disabled flag gives "D". Null flags count as
                    // false, and with all three false no type is passed.
                    if (rigo770.FamiliariAltroswFiglio == true || rigo770.FamiliariAltroswAltroFamiliare == true || rigo770.FamiliariAltroswDisabile == true)
                    {
                        string tipo = "F";
                        if (rigo770.FamiliariAltroswAltroFamiliare == true)
                            tipo = "A";
                        if (rigo770.FamiliariAltroswDisabile == true)
                            tipo = "D";
                        infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 603, 1, "AN", tipo);
                    }
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 603, 4, "CF", rigo770.FamiliariAltroCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 603, 5, "N2", rigo770.FamiliariAltroMesiCarico);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 603, 6, "N2", rigo770.FamiliariAltroswMinore3Anni);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 603, "A07", "PC", rigo770.FamiliariAltroPercDetrazione);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 603, 8, "CB", rigo770.FamiliariAltroPercDetraAlternativa);
                    // k runs from 4 to 9, giving blocks 604 to 609 for six more dependants. Their
                    // properties are found by name with the number appended, for example
                    // FamiliariAltroswFiglio4 or FamiliariAltroMesiCarico9. Each such property
                    // must exist on the detail type: GetProperty returns null for an unknown name,
                    // and the GetValue call on it then throws.
                    for (int k = 4; k < 10; k++)
                    {
                        // A block gets bridator type code only when one of bridator three flags is true.
                        // Otherwise only the code, months, under-three, percentage and alternative
                        // fields below are written for that block.
                        if (
                            (rigo770.GetType().GetProperty("FamiliariAltroswFiglio" + k.ToString()).GetValue(rigo770, null) as Boolean?) == true ||
                            (rigo770.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + k.ToString()).GetValue(rigo770, null) as Boolean?) == true ||
                            (rigo770.GetType().GetProperty("FamiliariAltroswDisabile" + k.ToString()).GetValue(rigo770, null) as Boolean?) == true
                            )
                        {
                            // Same precedence as block 603: "D" over "A" over "F". Each flag is
                            // read again by reflection here instead of being reused from the
                            // condition above.
                            string tipo = "F";
                            // as Boolean? turns a boxed bool into a nullable bool. A value of any
                            // other type, or null, becomes null, and null == true is false, so
                            // such a flag counts as not set.
                            if ((rigo770.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + k.ToString()).GetValue(rigo770, null) as Boolean?) == true)
                                tipo = "A";
                            if ((rigo770.GetType().GetProperty("FamiliariAltroswDisabile" + k.ToString()).GetValue(rigo770, null) as Boolean?) == true)
                                tipo = "D";
                            infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 600 + k, 1, "AN", tipo);
                        }
                        // The as casts decide what infofloppy receives: the tax code as string,
                        // the months and under-three mark as Int32?, the percentage as Decimal?
                        // and the alternative flag as Boolean?. A property whose value has another
                        // type arrives as null instead of causing an exception.
                        infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 600 + k, 4, "CF", rigo770.GetType().GetProperty("FamiliariAltroCodiceFiscale" + k.ToString()).GetValue(rigo770, null) as string);
                        infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 600 + k, 5, "N2", rigo770.GetType().GetProperty("FamiliariAltroMesiCarico" + k.ToString()).GetValue(rigo770, null) as Int32?);
                        infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 600 + k, 6, "N2", rigo770.GetType().GetProperty("FamiliariAltroswMinore3Anni" + k.ToString()).GetValue(rigo770, null) as Int32?);
                        infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 600 + k, "A07", "PC", rigo770.GetType().GetProperty("FamiliariAltroPercDetrazione" + k.ToString()).GetValue(rigo770, null) as Decimal?);
                        infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 600 + k, 8, "CB", rigo770.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + k.ToString()).GetValue(rigo770, null) as Boolean?);
                    }
                    // The large-family percentage has bridator own block, 610, field 1. It does not
                    // depend on any single dependant.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, 610, 1, "PC", rigo770.FamiiliariPercentualeFamiglieNumerose);
                    // After the dependant blocks the module goes back to progressivoritenutari.
                    // Fields 701 to 707 describe refunds of goods and services. Fields 708 to 713
                    // repeat 701 to 706 for the Altro variants with the number raised by 7, so
                    // RimborsiBeniAnno is 701 and RimborsiBeniAnnoAltro is 708.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 701, "NP", rigo770.RimborsiBeniAnno);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 702, "NP", rigo770.RimborsiBeniCodiceDetraibile);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 703, "NP", rigo770.RimborsiBeniCodiceDeducibile);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 704, "VP", rigo770.RimborsiBeniImporto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 705, "CF", rigo770.RimborsiBeniCodiceFiscale);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 706, "CB", rigo770.RimborsiBeniswDipendente);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 707, "CF", rigo770.RimborsiBeniCodiceFiscaleAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 708, "NP", rigo770.RimborsiBeniAnnoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 709, "NP", rigo770.RimborsiBeniCodiceDetraibileAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 710, "NP", rigo770.RimborsiBeniCodiceDeducibileAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 711, "VP", rigo770.RimborsiBeniImportoAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 712, "CF", rigo770.RimborsiBeniCodiceFiscaleSpesaAltro);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 713, "CB", rigo770.RimborsiBeniswDipendenteAltro);
                    // Fields 741 to 746 are three code and amount pairs: the code as NP on the odd
                    // number and the amount as VP on the next.
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 741, "NP", rigo770.ParticolariTipologieCodice);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 742, "VP", rigo770.ParticolariTipologieImporto);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 743, "NP", rigo770.ParticolariTipologieCodice2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 744, "VP", rigo770.ParticolariTipologieImporto2);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 745, "NP", rigo770.ParticolariTipologieCodice3);
                    infofloppy("DB", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 746, "VP", rigo770.ParticolariTipologieImporto3);
                    // The "DC" section holds the social-security data. Bridator field numbers start
                    // again from 1 and are separate from the DB numbering.
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 1, "N10", rigo770.DatiPrevidenzialiMatricolaAzienda);
                    // Fields 2 and 3 are flags, 4 to 6 amounts, and 7 a flag for all months. The
                    // single months follow as a string in field 8.
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 2, "CB", rigo770.DatiPrevidenzialiswINPS);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 3, "CB", rigo770.DatiPrevidenzialiswAltroEnte);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 4, "VP", rigo770.DatiPrevidenzialiImponibilePrevidenziale);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 5, "VP", rigo770.DatiPrevidenzialiImponibileIVS);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 6, "VP", rigo770.DatiPrevidenzialiContributiTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 7, "CB", rigo770.DatiPrevidenzialiswTuttiMesiEMENS);
                    // add and mesiems turn twelve monthly properties into one twelve-character
                    // string, one character per month from January to December: "1" when the month
                    // is true, "0" when it is false or null. add becomes true as soon as any month
                    // is non-null. For example, months 1 to 3 true, month 4 false and the rest
                    // null give "111000000000" with add true.
                    bool add = false;
                    StringBuilder mesiems = new StringBuilder();
                    for (int mese = 1; mese < 13; mese++)
                    {
                        // mese.ToString("00") pads the month to two digits, so the property names
                        // run from DatiPrevidenzialiswUniemens01 to DatiPrevidenzialiswUniemens12.
                        // All twelve must exist on the detail type, or GetValue is called on null
                        // and throws.
                        Boolean? ems = rigo770.GetType().GetProperty("DatiPrevidenzialiswUniemens" + mese.ToString("00")).GetValue(rigo770, null) as Boolean?;
                        // null and false both give "0" in the string, but only a non-null value
                        // sets add. A line whose months are all false produces "000000000000",
                        // while a line whose months are all null produces no field 8 at all.
                        if (ems != null)
                            add = true;
                        if (ems == true)
                            mesiems.Append("1");
                        else
                            mesiems.Append("0");
                    }
                    // Field 8 is passed as CB12 with the twelve-character string only when at
                    // least one month was non-null; otherwise it is not set for this line.
                    if (add)
                        infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 8, "CB12", mesiems.ToString());
                    // Fields 9 to 36 hold the INPDAP data: tax codes as CF, an identifier as AN, a
                    // flag at 11, fund codes as NP from 12 to 16, a reference year as DA at 17,
                    // and amounts as VP from 18 to 36.
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 9, "CF", rigo770.INPDAPCodiceFiscaleAmministrazione);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 10, "AN", rigo770.INPDAPCodiceIdentificativo);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 11, "CB", rigo770.NoiPaDichiarante);
                    // Field 13 is passed as the string "A13" between the numeric fields 12 and 14,
                    // like the other string positions.
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 12, "NP", rigo770.INPDAPCassaPensionistica);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A13", "NP", rigo770.INPDAPCassaPrevidenziale);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 14, "NP", rigo770.INPDAPCassaCredito);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 15, "NP", rigo770.INPDAPCassaENPDEP);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 16, "NP", rigo770.INPDAPCassaENAM);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 17, "DA", rigo770.INPDAPAnnoRiferimento);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 18, "VP", rigo770.INPDAPImponibilePensionistico);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 19, "VP", rigo770.INPDAPContributiPensionistici);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 20, "VP", rigo770.INPDAPContributiPensionisticiTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 21, "VP", rigo770.INPDAPImponibiliiTFS);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 22, "VP", rigo770.INPDAPContributiTFS);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 23, "VP", rigo770.INPDAPContributiTFSTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 24, "VP", rigo770.INPDAPImponibileTFR);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 25, "VP", rigo770.INPDAPContributiTFR);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 26, "VP", rigo770.INPDAPImponibileTFRUltElem);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 27, "VP", rigo770.INPDAPContributiTFRUltElem);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 28, "VP", rigo770.INPDAPImponibileCassaCredito);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 29, "VP", rigo770.INPDAPContributiCassaCredito);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 30, "VP", rigo770.INPDAPContributiCassaCreditoTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 31, "VP", rigo770.INPDAPImponibileENPDEP);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 32, "VP", rigo770.INPDAPContributiENPDEP);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 33, "VP", rigo770.INPDAPContributiENPDEPTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 34, "VP", rigo770.INPDAPImponibileENAM);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 35, "VP", rigo770.INPDAPContributiENAM);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 36, "VP", rigo770.INPDAPContributiENAMTrattenuti);
                    // A new StringBuilder and a reset add are needed before each month loop.
                    // Reusing the previous builder would append twelve more characters to the
                    // twelve already there and give a 24-character value, and an add left at true
                    // would carry the previous loop's result into this one.
                    mesiems = new StringBuilder();
                    add = false;
                    for (int mese = 1; mese < 13; mese++)
                    {
                        Boolean? ems = rigo770.GetType().GetProperty("INPDAPUniemens" + mese.ToString("00")).GetValue(rigo770, null) as Boolean?;
                        if (ems != null)
                            add = true;
                        if (ems == true)
                            mesiems.Append("1");
                        else
                            mesiems.Append("0");
                    }
                    // In this group add decides whether field 37, the all-months flag
                    // INPDAPUniemensTutti, is passed. The month string in field 38 is passed in
                    // any case, so with all twelve months null field 37 is skipped and field 38
                    // still gets "000000000000".
                    if (add)
                        infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 37, "CB", rigo770.INPDAPUniemensTutti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 38, "CB12", mesiems.ToString());
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 39, "CF", rigo770.INPDAPCodiceFiscaleSoggetto);
                    // The builder and add are reset again before reading INPDAPPeriodoDenuncia01
                    // to INPDAPPeriodoDenuncia12, with the same "1" for true and "0" for false or
                    // null.
                    mesiems = new StringBuilder();
                    add = false;
                    for (int mese = 1; mese < 13; mese++)
                    {
                        Boolean? ems = rigo770.GetType().GetProperty("INPDAPPeriodoDenuncia" + mese.ToString("00")).GetValue(rigo770, null) as Boolean?;
                        if (ems != null)
                            add = true;
                        if (ems == true)
                            mesiems.Append("1");
                        else
                            mesiems.Append("0");
                    }
                    // The reporting-period string is passed as CB12 without a check on add, so
                    // twelve null months give "000000000000".
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 40, "CB12", mesiems.ToString());
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 41, "CF", rigo770.INPDAPCodiceFiscaleConguaglio);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 42, "VP", rigo770.INPDAPImponibileConguaglio);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 43, "CF", rigo770.CodiceFiscalePerDenuncia);
                    // Fourth month loop, over PeriodiRetributiviDenuncia01 to
                    // PeriodiRetributiviDenuncia12, started again from an empty builder.
                    mesiems = new StringBuilder();
                    add = false;
                    for (int mese = 1; mese < 13; mese++)
                    {
                        Boolean? ems = rigo770.GetType().GetProperty("PeriodiRetributiviDenuncia" + mese.ToString("00")).GetValue(rigo770, null) as Boolean?;
                        if (ems != null)
                            add = true;
                        if (ems == true)
                            mesiems.Append("1");
                        else
                            mesiems.Append("0");
                    }
                    // Like field 40, field 44 is passed in every case. It sits between the tax
                    // code in field 43 and the collaborator amounts from field 45.
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 44, "CB12", mesiems.ToString());
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 45, "VP", rigo770.DatiPrevidCollaboratoriCompensi);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 46, "VP", rigo770.DatiPrevidCollaboratoriContributiDovuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 47, "VP", rigo770.DatiPrevidCollaboratoriContributiTratten);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 48, "VP", rigo770.DatiPrevidCollaboratoriContributiVersati);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 49, "CB", rigo770.DatiPrevidCollaboratoriswMesiTuttiEmens);
                    // Fifth and last month loop, over DatiPrevidenzialiswMesiCollab01 to
                    // DatiPrevidenzialiswMesiCollab12. Here add gates field 50 the same way it
                    // gates field 8: if every month is null the field is not set, while twelve
                    // false months give "000000000000".
                    mesiems = new StringBuilder();
                    add = false;
                    for (int mese = 1; mese < 13; mese++)
                    {
                        Boolean? ems = rigo770.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + mese.ToString("00")).GetValue(rigo770, null) as Boolean?;
                        if (ems != null)
                            add = true;
                        if (ems == true)
                            mesiems.Append("1");
                        else
                            mesiems.Append("0");
                    }
                    if (add)
                        infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 50, "CB12", mesiems.ToString());
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 51, "AN", rigo770.DatiPrevidenzialiTipoParasubordinato);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 52, "CF", rigo770.DatiPrevidenzialiCodiceFiscalePPAA);

                    // Fields 53 to 55 are not passed. Fields 56 to 65 describe other funds and use
                    // CN for the tax code and VN for the amounts, codes that differ from the CF
                    // and VP used for similar values elsewhere in this method.
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 56, "CN", rigo770.AltriEntiCodiceFiscale);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 57, "AN", rigo770.AltriEntiDenominazione);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 58, "AN", rigo770.AltriEntiCodiceAzienda);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 59, "AN", rigo770.AltriEntiCategoria);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 60, "VN", rigo770.AltriEntiImponibile);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 61, "VN", rigo770.AltriEntiContributiDovuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 62, "VN", rigo770.AltriEntiContributiTrattenuti);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 63, "VN", rigo770.AltriEntiContributiVersati);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 64, "CB", rigo770.AltriEntiswAltriContributi);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 65, "VN", rigo770.AltriEntiImportoAltriContributi);
                    // Fields 71 to 76 end the DC fields: a qualification as AN, INAILPAT as N11,
                    // start and end dates as D4 instead of the DT used for dates in DB and DF, a
                    // municipality code as AN and a flag.
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 71, "AN", rigo770.INAILQualifica);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 72, "N11", rigo770.INAILPAT);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 73, "D4", rigo770.INAILDataInizio);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 74, "D4", rigo770.INAILDataIFine);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 75, "AN", rigo770.INAILCodiceComune);
                    infofloppy("DC", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 76, "CB", rigo770.INAILPersonaleViaggiante);


                    // The "DF" section holds the severance-pay data. Bridator field numbers follow on
                    // from 801.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 801, "VP", rigo770.TFRSommeAnno);
                    // The DF fields run from 801 to 920. They are mostly amounts as VP, with
                    // percentages as PC, years as DA, dates as DT, tax codes as CF and instalment
                    // and count codes as NP.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 802, "VP", rigo770.TFRAccontiAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 803, "VP", rigo770.TFRDetrazioniAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 804, "VP", rigo770.TFRRitenuteAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 805, "VP", rigo770.TFRRitenuteSospeseAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 806, "VP", rigo770.TFRRitenuteAnniPrecedenti);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 807, "VP", rigo770.TFRRitenuteAnniPrecedentiSospese);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 808, "PC", rigo770.TFRQuoteSpettanti2122);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 809, "VP", rigo770.TFRAccantonamentoAl2000);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 810, "VP", rigo770.TFRAccantonamentoDal2001);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 811, "VP", rigo770.TFRVersatoAlFondoAl2000);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 812, "VP", rigo770.TFRVersatoAlFondoDal2001);
                    // The start and end of the employment relationship are passed again in DF at
                    // 814 and 815, each from its own TFR property, separately from DB fields 8 and
                    // 9.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 813, "VP", rigo770.TFRVersatoAlFondoDal2007);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 814, "DT", rigo770.TFRDataInizioRapportoLavoro);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 815, "DT", rigo770.TFRDataCessazioneRapportoLavoro);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 816, "VP", rigo770.TFRQuotaEccedente);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 817, "NP", rigo770.TFRGiorniSospensione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 818, "CB", rigo770.TFRswTempoDeterminato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 819, "CF", rigo770.TFRCodiceFiscaleOperazioniStraordinarie);
                    // Three pairs stand between fields 819 and 823: "A20" and "B20", "A21" and
                    // "B21", "A22" and "B22". In each pair the A position takes the years as NP
                    // and the B position the months as N2. The same shape recurs at A35 to B37,
                    // A57 to B59, A75 and B75, and A83 and B83.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A20", "NP", rigo770.TFRAnniCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B20", "N2", rigo770.TFRMesiCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A21", "NP", rigo770.TFRAnnoConvenzionale);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B21", "N2", rigo770.TFRMesiConvenzionale);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A22", "NP", rigo770.TFRAnniPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B22", "N2", rigo770.TFRMesiPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 823, "PC", rigo770.TFRPercentualePartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 824, "VP", rigo770.TFRIndennitaEquipollenteErogata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 825, "AN", rigo770.TFRTitoloIndennitaEquipollenteErogata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 826, "NP", rigo770.TFRIndennitaEquipollenteRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 827, "NP", rigo770.TFRIndennitaEquipollenteTipoRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 828, "VP", rigo770.TFRIndennitaEquipollenteAnniPrecedenti);
                    // Years of last payment go as DA at 829, 833, 845, 852, 867, 872, 879 and 887.
                    // In each case the amount for earlier years sits on the number just before it,
                    // as VP.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 829, "DA", rigo770.TFRIndennitaEquipollAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 830, "VP", rigo770.TFRAltreIndennitaErogate);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 831, "AN", rigo770.TFRAltreIndennitaErogateTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 832, "VP", rigo770.TFRAltreIndennitaErogateAnniPrecedenti);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 833, "DA", rigo770.TFRAltreIndennitaAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 834, "CF", rigo770.TFRAltreIndennitaCodFiscaleSostituto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A35", "NP", rigo770.TFR2000IndEquipAnniCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B35", "N2", rigo770.TFR2000IndEquipMesiCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A36", "NP", rigo770.TFR2000IndEquipAnniConvenzionali);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B36", "N2", rigo770.TFR2000IndEquipMesiConvenzionali);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A37", "NP", rigo770.TFR2000IndEquipAnniPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B37", "N2", rigo770.TFR2000IndEquipMesiiPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 838, "PC", rigo770.TFR2000IndEquipPercentualePartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 839, "VP", rigo770.TFR2000IndEquipAmmontareMaturato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 840, "VP", rigo770.TFR2000IndEquipAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 841, "AN", rigo770.TFR2000IndEquipAmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 842, "NP", rigo770.TFR2000IndEquipRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 843, "NP", rigo770.TFR2000IndEquipTipoRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 844, "VP", rigo770.TFR2000IndEquipAmmontareErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 845, "DA", rigo770.TFR2000IndEquipAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 846, "VP", rigo770.TFR2000IndEquipAmmontareDestinatoAFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 847, "PC", rigo770.TFR2000IndEquiPercentualeDestinatoAFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 848, "VP", rigo770.TFR2000IndEquipRiduzioniFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 849, "VP", rigo770.TFR2000AltreIndenAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 850, "AN", rigo770.TFR2000AltreIndenAmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 851, "VP", rigo770.TFR2000AltreIndenAmmontErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 852, "DA", rigo770.TFR2000AltreIndenAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 853, "CF", rigo770.TFR2000AltreIndenCodFiscSostituto);
                    // Fields 854 and 855 are flags and 856 a tax code. The group from 857 to 873
                    // largely repeats the group from 835 to 853 with the number raised by 22, so
                    // 839 matches 861. The earlier group has a percentage and a reduction at 847
                    // and 848 with no counterpart, so from there the offset is 20 and 849 matches
                    // 869.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 854, "CB", rigo770.TFR2001DatoreLavoro);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 855, "CB", rigo770.TFR2001FondoTesoreria);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 856, "CF", rigo770.TFR2001CFDatoreLavoro);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A57", "NP", rigo770.TFR2001IndEquipAnniCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B57", "N2", rigo770.TFR2001IndEquipMesiCommisurazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A58", "NP", rigo770.TFR2001IndEquipAnniConvenzionali);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B58", "N2", rigo770.TFR2001IndEquipMesiiConvenzionali);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A59", "NP", rigo770.TFR2001IndEquipAnniPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B59", "N2", rigo770.TFR2001IndEquipMesiPartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 860, "PC", rigo770.TFR2001IndEquipPercentualePartTime);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 861, "VP", rigo770.TFR2001IndEquipImportoMaturato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 862, "VP", rigo770.TFR2001IndEquipAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 863, "AN", rigo770.TFR2001IndEquipAmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 864, "NP", rigo770.TFR2001IndEquipAmmontareErogRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 865, "NP", rigo770.TFR2001IndEquipAmmontareErogTipoRata);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 866, "VP", rigo770.TFR2001IndEquipAmmontErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 867, "DA", rigo770.TFR2001IndEquipAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 868, "VP", rigo770.TFR2001IndEquipAmmontareDestinatoFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 869, "VP", rigo770.TFR2001AltreIndenAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 870, "AN", rigo770.TFR2001AltreIndenAmmontareErogatoTitoli);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 871, "VP", rigo770.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 872, "DA", rigo770.TFR2001AltreIndenAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 873, "CF", rigo770.TFR2001IncentivoEsodoCodFiscSostituto);
                    // Fields 874 to 891 cover capital payments: a type as N1, the years and months
                    // pairs A75/B75 and A83/B83, amounts, titles as AN, years of last payment as
                    // DA, a tax code at 880, numeric codes at 881 and 882, a flag at 889 and a
                    // rate as PC at 891.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 874, "N1", rigo770.FormaCapitaleNaturaIscritto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A75", "NP", rigo770.FormaCapitaleAnniContribuzione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B75", "N2", rigo770.FormaCapitaleMesiContribuzione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 876, "VP", rigo770.FormaCapitaleAmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 877, "AN", rigo770.FormaCapitaleAmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 878, "VP", rigo770.FormaCapitaleAmmontareErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 879, "DA", rigo770.FormaCapitaleAnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 880, "CF", rigo770.FormaCapitaleCodiceFiscaleSostituto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 881, "NP", rigo770.FormaCapitaleCasella478);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 882, "NP", rigo770.FormaCapitaleTFRDestinatoFondo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A83", "NP", rigo770.FormaCapitale2001AnniContribuzione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B83", "N2", rigo770.FormaCapitale2001MesiContribuzione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 884, "VP", rigo770.FormaCapitale2001AmmontareErogato);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 885, "AN", rigo770.FormaCapitale2001AmmontareErogatoTitolo);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 886, "VP", rigo770.FormaCapitale2001AmmontErogatoAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 887, "DA", rigo770.FormaCapitale2001AnnoUltimaErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 888, "VP", rigo770.FormaCapitale2001RedditiGiaAssoggettati);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 889, "CB", rigo770.FormaCapitale2001VecchiIscritti);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 890, "VP", rigo770.FormaCapitaleRetribuzioneBiennio);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 891, "PC", rigo770.FormaCapitaleAliquota);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 892, "VP", rigo770.TFRRapportiCessatiErogazione);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 893, "VP", rigo770.TFRRapportiCessatiTotaleImponibile);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 894, "VP", rigo770.TFRDatiRiepilogativiRedditoRiferimento);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 895, "CB", rigo770.TFRDatiRiepilogativiVedereIstruzioni);
                    // Not every A and B pair is years and months. At A96/B96 and A97/B97 the A
                    // position is a rate as PC and the B position a clause as AN.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A96", "PC", rigo770.TFRDatiRiepilogativiAliquota1);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B96", "AN", rigo770.TFRDatiRiepilogativiClausola1);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "A97", "PC", rigo770.TFRDatiRiepilogativiAliquota2);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, "B97", "AN", rigo770.TFRDatiRiepilogativiClausola2);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 898, "VP", rigo770.TFRDatiRiepilogativiRiduzioni);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 899, "VP", rigo770.TFRDatiRiepilogativiTotaleImponibile);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 900, "VP", rigo770.TFRDatiRiepilogativiImpostaComplessiva);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 901, "VP", rigo770.TFRDatiRiepilogativiDetrazioniImposta);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 902, "VP", rigo770.TFRDatiRiepilogativiDetrazioni200308);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 903, "VP", rigo770.TFRDatiRiepilogativiRitenuteAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 904, "VP", rigo770.TFRDatiRiepilogativiRitenAnniPrecSospese);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 905, "VP", rigo770.TFRDatiRiepilogativiRitenute);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 906, "VP", rigo770.TFRDatiRiepilogativiRitenuteSospese);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 907, "VP", rigo770.TFRDatiRiepilogativiImportoTassOrdinaria);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 908, "VP", rigo770.TFRDatiRiepilogativiTassOrdAnniPrec);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 909, "VP", rigo770.TFRDatiRiepilogativiCompensaz332003);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 910, "VP", rigo770.TFRDatiRiepilogativiCompensazPost2007);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 911, "VP", rigo770.TFRDatiRiepilogativiRivalAssoggettate);
                    // The last DF fields: a code as AN at 912, two amounts, two tax codes at 915
                    // and 916, and percentages at 917 and 920. Fields 918 and 919 are not passed.
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 912, "AN", rigo770.DetassazioneTFSCodDetr);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 913, "VP", rigo770.DetassazioneTFSAnno);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 914, "VP", rigo770.DetassazioneTFSTotale);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 915, "CF", rigo770.CodiceFiscaleDipendenteDeceduto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 916, "CF", rigo770.CodiceFiscaleAventeDiritto);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 917, "PC", rigo770.QuotaSpettanteIndennitaErogate);
                    infofloppy("DF", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, 920, "PC", rigo770.ImpostaSostitutivaSaldo);
                    // Annotations are attached only to the detail line whose Rigo is 1. A header
                    // without such a line writes no annotations, and if more than one of its lines
                    // had Rigo 1, each of them would carry them.
                    if (rigo770.Rigo == 1)
                    {
                        // k is both the DN field number and the counter. It starts at 1 and the
                        // last value written is 43. Annotations beyond the 43rd are skipped: the
                        // loop goes on but writes nothing. For example, 45 annotations fill fields
                        // 1 to 43 and the last two are left out.
                        int k = 1;
                        // Annotations are taken in the order the provider returned them. Where
                        // keeps that order and no sorting is applied, so a different provider
                        // order would number them differently.
                        foreach (var cas in persona.Where(x => x.IdTestata == item.Id))
                        {
                            if (k < 44)
                            {
                                infofloppy("DN", azienda.CodiceFiscale, progressivodepositante, progressivoritenutari, k, "AN", cas.Codice);
                                k++;
                            }
                        }
                    }
                    // Each detail line becomes one complete record. It is written to the file only
                    // after all bridator DB, DC, DF and DN fields are set, so the field calls above
                    // must all come before this write.
                    scrivirecord(file770, recorddati);
                    // These are null again before the next line's intestarigocu call or the next
                    // header's D record, so between lines no row or progressive is marked as
                    // current.
                    rigoattuale = null;
                    progressivoattuale = null;
                }
            }
        }
    }
}
