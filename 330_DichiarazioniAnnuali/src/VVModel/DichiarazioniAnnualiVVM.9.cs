/*
 * Writes one record per payee module for one company into the open StreamWriter, drawing every
 * value from a single provider.GetDatiStampa call for AnnoRedditi. Header rows are grouped by
 * IdAnagraficaEstinto and, inside each group, walked in Progressivo order, one record per header.
 * For each header, intestarigo opens a "G" record, then infofloppy calls pass the payee's personal
 * data under section DA and every matching detail line's values under sections DB, DC and DD, and
 * scrivirecord writes recorddati to the file. The class-level StringaStampa and cfpercipiente
 * change per record, so while a record is built they describe that record. The three calls must
 * come in that order for each module.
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
        /// Builds and writes the records for one company. The caller supplies an open writer. This
        /// method neither opens nor closes it, and it writes nothing when the provider returns no
        /// header rows. Every infofloppy call takes the same shape: a section code, the company's
        /// tax code, the module number, a row, a column (an int or a lettered string), a format tag
        /// and the value. Any exception from the provider, from parsing or from the field writers
        /// leaves the method at once. Records already passed to scrivirecord stay in the file, and
        /// the record being built is never written.
        /// </summary>
        private void FileTelematicoLD2013(Aziende azienda, StreamWriter file770)
        {
            // Header rows, one per module. Each carries the module's Progressivo, the payee's
            // IdAnagrafica, the optional IdAnagraficaEstinto and the pension-fund fields written
            // in DA columns 8 to 10.
            ObservableCollection<Ldtestata770> datitestata;
            // Detail lines for all modules of the company. They are tied to a module only by
            // Progressivo, and each line's Rigo becomes the row number of its DB, DC and DD
            // fields.
            ObservableCollection<Lddettaglio770> datidettaglio;
            // Annotation codes for the company. This method does not filter them by module or
            // payee, so every module that has a detail line with Rigo 1 receives the same list.
            ObservableCollection<Annotazioni770> datiannotazioni;

            // One provider call fills all three collections for the company and AnnoRedditi. The
            // two null arguments are passed as they are. The loops below use the collections
            // without a null check, so a null collection would throw at its first use.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out datitestata, out datidettaglio, out datiannotazioni);

            // Declared outside the loops and reset to null at the start of each group. Each module
            // then assigns it from its own provider lookup before any field is written.
            PercipienteStampa percipiente = null;
            // Distinct keeps null as bridator own group, so payees without an IdAnagraficaEstinto are
            // handled together in one pass of the outer loop.
            var percipienti = new ObservableCollection<int?>(datitestata.Select(x => x.IdAnagraficaEstinto).Distinct());

            // Each pass handles one value of IdAnagraficaEstinto, including null. A company whose
            // headers all lack that id is processed in a single pass, and the extinct-entity
            // columns are skipped throughout it.
            foreach (var idestinto in percipienti)
            {
                // Clears the previous group's payee so nothing from an earlier group is carried
                // into this one. The inner loop assigns a fresh payee before reading it.
                percipiente = null;
                // Lifted equality on int? treats null == null as true, so the null group collects
                // every header with no IdAnagraficaEstinto, while a numeric group collects only
                // its exact matches. The result is copied into a new collection, so the outer loop
                // and this subset do not share state.
                var datitestata2 = new ObservableCollection<Ldtestata770>(datitestata.Where(x => x.IdAnagraficaEstinto == idestinto));

                // Modules are written in ascending Progressivo order. Within a group, each
                // progressive number produces bridator own record.
                foreach (var progressivo in datitestata2.OrderBy(x => x.Progressivo))
                {
                    // The module number passed to every field of this record. It is copied once so
                    // all DA, DB, DC and DD fields of the module carry the same value as the
                    // header given to intestarigo.
                    int azi = progressivo.Progressivo;
                    // Payee personal data is looked up for the income year, so the residence
                    // columns below describe the years around AnnoRedditi. The result is
                    // dereferenced on the next line without a check, so a null result throws
                    // NullReferenceException before any field of this module is written.
                    percipiente = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);
                    // Status text for the module now being built. It joins the company name and
                    // the payee name with a space and is overwritten by each following module, so
                    // after the loops it names the last one.
                    StringaStampa = "Creazione record di tipo G del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    // Class-level state set before the record is opened. It holds the current
                    // payee's tax code while this module's fields are written, and after the
                    // method returns it still holds the code of the last payee processed.
                    cfpercipiente = percipiente.CodiceFiscale;

                    // Opens the "G" record for this module. It must come before every infofloppy
                    // call of the module, and scrivirecord at the end of the iteration closes it,
                    // so each module's fields stay between these two calls.
                    intestarigo("G", azienda.CodiceFiscale, progressivo.Progressivo);

                    // Row 0, column 0 carries the extinct entity's tax code. It is written only in
                    // non-null groups, so for payees without IdAnagraficaEstinto the slot is left
                    // out and column 11 below is skipped as well.
                    if (idestinto != null)
                        infofloppy("DA", azienda.CodiceFiscale, azi, 0, 0, "CF", provider.GetCodiceFiscaleEstinto(idestinto));

                    // Personal data of the payee goes in row 1 of section DA, columns 1 to 19.
                    // Columns 5, 8 and 11 are conditional, and the rest are passed even when the
                    // value is empty.
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 1, "CF", percipiente.CodiceFiscale);
                    // Surname, given name and sex are passed with the AN tag exactly as the
                    // provider returned them, with no trimming or case change here.
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 2, "AN", percipiente.Cognome);
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 3, "AN", percipiente.Nome);
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 4, "AN", percipiente.Sesso);
                    // A null or empty birth date leaves column 5 out entirely instead of writing
                    // an empty date.
                    if (string.IsNullOrEmpty(percipiente.DataNascita) == false)
                    {
                        // The date string is read by position as dd?mm?yyyy: day from characters
                        // 0–1, month from 3–4 and year from index 6 to the end. The separators at
                        // indexes 2 and 5 are never checked. For example, "15/06/1972" gives day
                        // 15, month 6 and year 1972. Text in another layout, such as "1972-06-15",
                        // reaches Convert.ToInt16("2-") for the month and throws FormatException.
                        // An impossible day or month makes the DateTime constructor throw
                        // ArgumentOutOfRangeException.
                        DateTime data = new DateTime(Convert.ToInt16(percipiente.DataNascita.Substring(6)), Convert.ToInt16(percipiente.DataNascita.Substring(3, 2)), Convert.ToInt16(percipiente.DataNascita.Substring(0, 2)));
                        // The DT tag receives a DateTime built above, not the raw string, so the
                        // field writer sees a typed date for the birth date.
                        infofloppy("DA", azienda.CodiceFiscale, azi, 1, 5, "DT", data);
                    }
                    // Birthplace town and province are written unconditionally. The province uses
                    // the PN tag while the town uses AN, so the two values are passed with
                    // different format tags.
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 6, "AN", percipiente.ComuneNascita);
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 7, "PN", percipiente.ProvinciaNascita);
                    // A null value leaves column 8 out. Otherwise the value is written in bridator
                    // ToString form.
                    if (progressivo.PrevidenzaComplementare != null)
                        infofloppy("DA", azienda.CodiceFiscale, azi, 1, 8, "AN", progressivo.PrevidenzaComplementare.ToString());
                    // The fund enrolment date is taken straight from the header row and passed
                    // with the DT tag. Unlike the birth date, it is neither parsed nor checked for
                    // empty.
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 9, "DT", progressivo.DataIscrizioneFondo);
                    // Special-category code from the header row, written with the AN tag without
                    // any check.
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 10, "AN", progressivo.CategorieParticolari);
                    // Column 11 receives the literal "7" only for payees in a non-null
                    // IdAnagraficaEstinto group. It is paired with the row 0 tax code written
                    // above.
                    if (idestinto != null)
                        infofloppy("DA", azienda.CodiceFiscale, azi, 1, 11, "AN", "7");
                    // Columns 12 to 14 hold the town, province and ISTAT code for the year before
                    // the income year.
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 12, "AN", percipiente.ComuneAnnoPrecedente);
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 13, "AN", percipiente.ProvAnnoPrecedente);
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 14, "AN", percipiente.IstatAnnoPrecedente);
                    // Columns 15 and 16 hold town and province for the income year itself. No
                    // ISTAT column is written for that year, unlike the years before and after.
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 15, "AN", percipiente.ComuneAnnoRedditi);
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 16, "AN", percipiente.ProvAnnoRedditi);
                    // Columns 17 to 19 repeat the three-value layout of columns 12 to 14 for the
                    // year after the income year.
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 17, "AN", percipiente.ComuneAnnoSuccessivo);
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 18, "AN", percipiente.ProvAnnoSuccessivo);
                    infofloppy("DA", azienda.CodiceFiscale, azi, 1, 19, "AN", percipiente.IstatAnnoSuccessivo);

                    // Detail lines are matched to the module on Progressivo alone, not on
                    // IdAnagraficaEstinto, so the match depends on progressive numbers being
                    // distinct across all headers. The query is lazy and is evaluated when the
                    // loop below sorts it. A module with no matching lines still gets its G
                    // header, its DA fields and a written record.
                    var datidettaglio2 = datidettaglio.Where(x => x.Progressivo == progressivo.Progressivo);
                    // Income lines are written in ascending Rigo order. The line number becomes
                    // the row of every DB, DC and DD field, so each line keeps bridator own copy of the
                    // same columns.
                    foreach (var dettaglio in datidettaglio2.OrderBy(x => x.Rigo))
                    {
                        // Rigo is the row index for every field of this line. OrderBy is stable,
                        // so two lines with the same Rigo are written in their source order with
                        // identical row and column keys.
                        int rigo = dettaglio.Rigo;

                        // DB fields start here, columns 1 to 39, mostly amounts tagged VP. Columns
                        // resume at 101, 201, 251, 301, 351, 401, 601 and 701, so the numbering
                        // has gaps between these blocks.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 1, "VP", dettaglio.RedditiDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 2, "VP", dettaglio.RedditiNoDetrazioni);
                        // Day counts use the N3 tag, while the amounts around them use VP.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 3, "N3", dettaglio.GiorniDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 4, "N3", dettaglio.GiorniPensione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 5, "VP", dettaglio.RitenuteIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 6, "VP", dettaglio.AddizionaleRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 7, "VP", dettaglio.AddizionaleRegionaleAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 8, "VP", dettaglio.AddizionaleRegionaleRapportiCessati);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 9, "VP", dettaglio.AddizionaleComunaleSaldoAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 10, "VP", dettaglio.AddizionaleComunaleAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 11, "VP", dettaglio.AddizionaleComunaleSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 12, "VP", dettaglio.AddizionaleComunaleRapportiCessati);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 13, "VP", dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 14, "VP", dettaglio.RitenuteIrpefSospese);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 15, "VP", dettaglio.AddizionaleRegionaleSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 16, "VP", dettaglio.AddizionaleRegionaleSospesaPerTrattenute);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 17, "VP", dettaglio.AddizionaleComunaleSospesaAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 18, "VP", dettaglio.AddizionaleComunaleSospesaSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 19, "VP", dettaglio.AddizionaleComunaleSospesaTratSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 20, "VP", dettaglio.AddizionaleComunaleSospesaTratAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 21, "VP", dettaglio.PrimoAccontoIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 22, "VP", dettaglio.SecondoAccontoIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 23, "VP", dettaglio.AccontiSospesi);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 24, "VP", dettaglio.AccontoAddizionaleComunale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 25, "VP", dettaglio.AccontoAddizionaleComunaleSospeso);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 26, "VP", dettaglio.CedolareSeccaPrimaRataAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 27, "VP", dettaglio.CedolareSeccaSecondaRataAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 28, "VP", dettaglio.CedolareSeccaAccontiSospesi);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 29, "VP", dettaglio.AssistenzaFiscaleSospesaSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 30, "VP", dettaglio.AssistenzaFiscaleSospesaRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 31, "VP", dettaglio.AssistenzaFiscaleSospesaComunale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 32, "VP", dettaglio.AssistenzaFiscaleSospesaTassazioneSep);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 33, "VP", dettaglio.ImpostaSostitutiva);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 34, "VP", dettaglio.AssistenzaFiscaleSospesaCedolareLocaz);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 35, "VP", dettaglio.AssistenzaFiscaleSospesaContribSolid);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 36, "VP", dettaglio.CreditoIrpefNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 37, "VP", dettaglio.CreditoRegionaleNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 38, "VP", dettaglio.CreditoComunaleNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 39, "VP", dettaglio.CreditoCedolareNonRimborsato);
                        // A new block of DB columns starts at 101 and runs to 147.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 101, "VP", dettaglio.ImpostaLorda);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 102, "VP", dettaglio.DetrazioniFamiliari);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 103, "VP", dettaglio.DetrazioniFamiglieNumerose);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 104, "VP", dettaglio.CreditoFamiglieNumerose);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 105, "VP", dettaglio.CreditoFamiglieNumeroseNonRiconosciuto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 106, "VP", dettaglio.CreditoFamiglieNumeroseRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 107, "VP", dettaglio.DetrazioniLavoroDipendente);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 108, "VP", dettaglio.DetrazioniOneri);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 109, "VP", dettaglio.DetrazioniCanoniLocazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 110, "VP", dettaglio.CreditoPerCanoni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 111, "VP", dettaglio.CreditoPerCanoniNonRiconosciuto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 112, "VP", dettaglio.CreditoPerCanoniRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 113, "VP", dettaglio.TotaleDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 114, "VP", dettaglio.CreditoImpostaEstero);
                        // Year values in DB use the DA tag. DA also names the section of the
                        // personal data, but here it is only the format tag passed in the sixth
                        // argument.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 115, "DA", dettaglio.AnnoRedditoEstero);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 116, "VP", dettaglio.RedditoEstero);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 117, "VP", dettaglio.ImpostaEstero);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 118, "VP", dettaglio.DetrazioneCompartoSicurezza);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 119, "VP", dettaglio.CompensoCompartoSicurezza);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 120, "VP", dettaglio.ContibutiPrevCompEsclPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 121, "VP", dettaglio.ContibutiPrevCompNonEsclPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 122, "VP", dettaglio.ContibutiPrevCompPrimaOccupazAnno);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 123, "VP", dettaglio.ContibutiPrevCompEccedenti);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 124, "VP", dettaglio.ContibutiPrevCompPrimaOccupazTotale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 125, "VP", dettaglio.Differenziale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 126, "VP", dettaglio.AnniResidui);
                        // A count passed with the NP tag, next to the CF-tagged dependant tax code
                        // in column 128.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 127, "NP", dettaglio.PrevCompFamiliariACarico);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 128, "CF", dettaglio.CodiceFiscFamiliareACarico);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 129, "VP", dettaglio.TotaleOneriEsclusiPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 130, "VP", dettaglio.TotaleOneriDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 131, "VP", dettaglio.ContributiEntiAssistenziali);
                        // Column 132 is the only field here passed with the CN tag.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 132, "CN", dettaglio.CodiceFiscaleEnti);
                        // Flag fields use the CB tag. Their value is passed as the property holds
                        // it, with no conversion here.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 133, "CB", dettaglio.AssicurazioniSanitarie);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 134, "CB", dettaglio.ApplicazioneMaggioreRitenuta);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 135, "AN", dettaglio.CasiParticolari);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 136, "VP", dettaglio.RedditoNetto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 137, "VP", dettaglio.Riduzione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 138, "VP", dettaglio.ContributoSolidarieta);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 139, "VP", dettaglio.ContributoSolidarietaSospeso);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 140, "N3", dettaglio.GiorniMarittimi);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 141, "VP", dettaglio.AltriRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 142, "VP", dettaglio.AbitazionePrincipale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 143, "N3", dettaglio.PeriodoPensione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 144, "AN", dettaglio.RedditiEsentiCodice);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 145, "VP", dettaglio.RedditiEsenti);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 146, "DA", dettaglio.AnnoBonusStockOption);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 147, "VP", dettaglio.EccedenzaBonusStockOption);
                        // Columns 201 to 220 start the next DB block.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 201, "VP", dettaglio.IrpefPost2802AnnoPrec);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 202, "VP", dettaglio.IrpefPost2802);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 203, "VP", dettaglio.IrpefDaVersare);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 204, "VP", dettaglio.RedditoCompresoPunto1);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 205, "VP", dettaglio.RedditoCompresoPunto2);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 206, "CF", dettaglio.CodiceFiscaleAltro);
                        // Column 207 is written only when TipoPassaggio has text. That text is
                        // converted with int.Parse, so "3" becomes 3 under the N1 tag, while a
                        // non-numeric value such as "A" throws FormatException and stops the
                        // export. Null and empty skip the column.
                        if (string.IsNullOrEmpty(dettaglio.TipoPassaggio) == false)
                            infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 207, "N1", int.Parse(dettaglio.TipoPassaggio));
                        // Column 208 follows the same rule as 207: it is skipped when TipoReddito
                        // is empty, parsed to int otherwise, and a non-numeric value throws.
                        if (string.IsNullOrEmpty(dettaglio.TipoReddito) == false)
                            infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 208, "N1", int.Parse(dettaglio.TipoReddito));
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 209, "VP", dettaglio.RedditoConguagliato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 210, "VP", dettaglio.StraordinarioConguagliato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 211, "VP", dettaglio.RitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 212, "VP", dettaglio.RitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 213, "VP", dettaglio.ImpostaSostitutivaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 214, "VP", dettaglio.ImpostaSostitutivaSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 215, "VP", dettaglio.AddizionaleRegionaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 216, "VP", dettaglio.AddizionaleRegionaleSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 217, "VP", dettaglio.AddizionaleComunaleAccontoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 218, "VP", dettaglio.AddizionaleComunaleSaldoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 219, "VP", dettaglio.AddizionaleComunaleSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 220, "VP", dettaglio.AddizionaleComunaleAccontoSospesaAltro);
                        // Columns 251 to 261 form the next block. Two CB flags sit among the
                        // amounts, at 254 and 260.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 251, "VP", dettaglio.IncrementoProdTotaleRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 252, "VP", dettaglio.IncrementoProdTotaleRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 253, "VP", dettaglio.IncrementoProdRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 254, "CB", dettaglio.IncrementoProdVedereIstruzioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 255, "VP", dettaglio.IncrementoProdRedditiNonImponibili);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 256, "CF", dettaglio.IncrementoProdCodiceFiscaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 257, "VP", dettaglio.IncrementoProdRedditiAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 258, "VP", dettaglio.IncrementoProdRitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 259, "VP", dettaglio.IncrementoProdRitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 260, "CB", dettaglio.IncrementoProdVedereIstruzioniAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 261, "VP", dettaglio.IncrementoProdRedditiNonImpAltro);
                        // Columns 301 to 316 form the next block. The slot numbered 313 is split
                        // into lettered parts below.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 301, "VP", dettaglio.TitoloImpostaTotaleRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 302, "VP", dettaglio.TitoloImpostaTotaleRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 303, "VP", dettaglio.TitoloImpostaTotaleAddizionaleRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 304, "VP", dettaglio.TitoloImpostaTotaleIrpefSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 305, "VP", dettaglio.TitoloImpostaAddRegSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 306, "NP", dettaglio.TitoloImpostaCausale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 307, "VP", dettaglio.TitoloImpostaRedditiAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 308, "AN", dettaglio.TitoloImpostaTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 309, "VP", dettaglio.TitoloImpostaRitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 310, "VP", dettaglio.TitoloImpostaAddizRegionaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 311, "VP", dettaglio.TitoloImpostaRitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 312, "VP", dettaglio.TitoloImpostaAddizRegSospesaAltro);
                        // "A13" and "B13" fall between columns 312 and 314, so slot 313 carries
                        // two two-digit values (years and months) under separate lettered keys.
                        // The same A/B pattern recurs in later blocks.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A13", "N2", dettaglio.TitoloImpostaAnniPartecipazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B13", "N2", dettaglio.TitoloImpostaMesiPartecipazione);
                        // Rates and percentages in DB use the PC tag.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 314, "PC", dettaglio.TitoloImpostaAliquota);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 315, "PC", dettaglio.TitoloImpostaAnticReintegrate);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 316, "CF", dettaglio.TitoloImpostaCodiceFiscale);
                        // Columns 351 to 364 form the next block. Years in 357 and 363 use the DA
                        // tag, and 364 is a tax code.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 351, "VP", dettaglio.TassSeparataCompensiDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 352, "VP", dettaglio.TassSeparataCompartoSicurezza);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 353, "VP", dettaglio.TassSeparataCompensiNoDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 354, "VP", dettaglio.TassSeparataDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 355, "VP", dettaglio.TassSeparataRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 356, "VP", dettaglio.TassSeparataRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 357, "DA", dettaglio.TassSeparataAnnoSuccessione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 358, "VP", dettaglio.TassSeparataCompensiAltroDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 359, "VP", dettaglio.TassSeparataCompensiAltroNoDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 360, "VP", dettaglio.TassSeparataRitentuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 361, "VP", dettaglio.TassSeparataRitentuteAltroSospese);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 362, "VP", dettaglio.TassSeparataDetrazioniAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 363, "DA", dettaglio.TassSeparataPeriodoImpostaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 364, "CF", dettaglio.TassSeparataCodiceFiscaleAltro);
                        // Columns 401 to 510 hold TFR and related payouts, the largest single run
                        // in DB.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 401, "VP", dettaglio.TFRSommeAnno);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 402, "VP", dettaglio.TFRAccontiAnno);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 403, "VP", dettaglio.TFRDetrazioniAnno);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 404, "VP", dettaglio.TFRRitenuteAnno);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 405, "VP", dettaglio.TFRRitenuteSospeseAnno);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 406, "VP", dettaglio.TFRRitenuteAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 407, "VP", dettaglio.TFRRitenuteAnniPrecedentiSospese);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 408, "VP", dettaglio.TFRQuoteSpettanti2122);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 409, "VP", dettaglio.TFRAccantonamentoAl2000);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 410, "VP", dettaglio.TFRAccantonamentoDal2001);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 411, "VP", dettaglio.TFRVersatoAlFondoAl2000);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 412, "VP", dettaglio.TFRVersatoAlFondoDal2001);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 413, "VP", dettaglio.TFRVersatoAlFondoDal2007);
                        // Start and end dates of employment are passed with the DT tag directly
                        // from the detail line, with no parsing here.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 414, "DT", dettaglio.TFRDataInizioRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 415, "DT", dettaglio.TFRDataCessazioneRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 416, "VP", dettaglio.TFRQuotaEccedente);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 417, "NP", dettaglio.TFRGiorniSospensione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 418, "CB", dettaglio.TFRswTempoDeterminato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 419, "CF", dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);
                        // A20/B20, A21/B21 and A22/B22 fill the numbering between 419 and 423,
                        // each pair splitting one slot into years and months. The years here use
                        // NP while the months use N2.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A20", "NP", dettaglio.TFRAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B20", "N2", dettaglio.TFRMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A21", "NP", dettaglio.TFRAnnoConvenzionale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B21", "N2", dettaglio.TFRMesiConvenzionale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A22", "NP", dettaglio.TFRAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B22", "N2", dettaglio.TFRMesiPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 423, "PC", dettaglio.TFRPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 424, "VP", dettaglio.TFRIndennitaEquipollenteErogata);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 425, "AN", dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 426, "NP", dettaglio.TFRIndennitaEquipollenteRata);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 427, "NP", dettaglio.TFRIndennitaEquipollenteTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 428, "VP", dettaglio.TFRIndennitaEquipollenteAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 429, "DA", dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 430, "VP", dettaglio.TFRAltreIndennitaErogate);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 431, "AN", dettaglio.TFRAltreIndennitaErogateTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 432, "VP", dettaglio.TFRAltreIndennitaErogateAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 433, "DA", dettaglio.TFRAltreIndennitaAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 434, "CF", dettaglio.TFRAltreIndennitaCodFiscaleSostituto);
                        // A35 to B37 fill the gap between 434 and 438 with the same year/month
                        // pairs, again NP for years and N2 for months.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A35", "NP", dettaglio.TFR2000IndEquipAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B35", "N2", dettaglio.TFR2000IndEquipMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A36", "NP", dettaglio.TFR2000IndEquipAnniConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B36", "N2", dettaglio.TFR2000IndEquipMesiConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A37", "NP", dettaglio.TFR2000IndEquipAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B37", "N2", dettaglio.TFR2000IndEquipMesiiPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 438, "PC", dettaglio.TFR2000IndEquipPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 439, "VP", dettaglio.TFR2000IndEquipAmmontareMaturato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 440, "VP", dettaglio.TFR2000IndEquipAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 441, "AN", dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 442, "NP", dettaglio.TFR2000IndEquipRata);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 443, "NP", dettaglio.TFR2000IndEquipTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 444, "NP", dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 445, "DA", dettaglio.TFR2000IndEquipAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 446, "VP", dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 447, "PC", dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 448, "VP", dettaglio.TFR2000IndEquipRiduzioniFondo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 449, "VP", dettaglio.TFR2000AltreIndenAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 450, "AN", dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 451, "VP", dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 452, "DA", dettaglio.TFR2000AltreIndenAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 453, "CF", dettaglio.TFR2000AltreIndenCodFiscSostituto);
                        // In the A54 to B56 pairs, both years and months use N2, unlike the NP
                        // years in the A20 and A35 pairs.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A54", "N2", dettaglio.TFR2001IndEquipAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B54", "N2", dettaglio.TFR2001IndEquipMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A55", "N2", dettaglio.TFR2001IndEquipAnniConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B55", "N2", dettaglio.TFR2001IndEquipMesiiConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A56", "N2", dettaglio.TFR2001IndEquipAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B56", "N2", dettaglio.TFR2001IndEquipMesiPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 457, "PC", dettaglio.TFR2001IndEquipPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 458, "VP", dettaglio.TFR2001IndEquipImportoMaturato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 459, "VP", dettaglio.TFR2001IndEquipAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 460, "AN", dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 461, "NP", dettaglio.TFR2001IndEquipAmmontareErogRata);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 462, "NP", dettaglio.TFR2001IndEquipAmmontareErogTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 463, "NP", dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 464, "DA", dettaglio.TFR2001IndEquipAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 465, "VP", dettaglio.TFR2001IndEquipAmmontareDestinatoFondo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 466, "VP", dettaglio.TFR2001AltreIndenAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 467, "AN", dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 468, "VP", dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 469, "DA", dettaglio.TFR2001AltreIndenAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 470, "CF", dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);
                        // Column 471 uses the N1 tag with the property value as it is. It is not
                        // parsed from text like columns 207 and 208.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 471, "N1", dettaglio.FormaCapitaleNaturaIscritto);
                        // A72 and B72 fill slot 472 with contribution years and months, both
                        // tagged N2.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A72", "N2", dettaglio.FormaCapitaleAnniContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B72", "N2", dettaglio.FormaCapitaleMesiContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 473, "VP", dettaglio.FormaCapitaleAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 474, "AN", dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 475, "VP", dettaglio.FormaCapitaleAmmontareErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 476, "DA", dettaglio.FormaCapitaleAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 477, "CF", dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 478, "NP", dettaglio.FormaCapitaleCasella478);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 479, "VP", dettaglio.FormaCapitaleTFRDestinatoFondo);
                        // A80 and B80 fill slot 480 in the same way for the second group of
                        // capital-form fields.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A80", "N2", dettaglio.FormaCapitale2001AnniContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B80", "N2", dettaglio.FormaCapitale2001MesiContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 481, "VP", dettaglio.FormaCapitale2001AmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 482, "AN", dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 483, "VP", dettaglio.FormaCapitale2001AmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 484, "DA", dettaglio.FormaCapitale2001AnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 485, "VP", dettaglio.FormaCapitale2001RedditiGiaAssoggettati);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 486, "VP", dettaglio.FormaCapitale2001VecchiIscritti);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 487, "VP", dettaglio.FormaCapitaleRetribuzioneBiennio);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 488, "PC", dettaglio.FormaCapitaleAliquota);
                        // Columns 489 to 507 carry the summary values, including the two rate and
                        // clause pairs at slots 493 and 494.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 489, "VP", dettaglio.TFRRapportiCessatiErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 490, "VP", dettaglio.TFRRapportiCessatiTotaleImponibile);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 491, "VP", dettaglio.TFRDatiRiepilogativiRedditoRiferimento);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 492, "CB", dettaglio.TFRDatiRiepilogativiVedereIstruzioni);
                        // Slots 493 and 494 each hold a rate under A with the PC tag and a clause
                        // under B with the AN tag.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A93", "PC", dettaglio.TFRDatiRiepilogativiAliquota1);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B93", "AN", dettaglio.TFRDatiRiepilogativiClausola1);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "A94", "PC", dettaglio.TFRDatiRiepilogativiAliquota2);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "B94", "AN", dettaglio.TFRDatiRiepilogativiClausola2);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 495, "VP", dettaglio.TFRDatiRiepilogativiRiduzioni);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 496, "VP", dettaglio.TFRDatiRiepilogativiTotaleImponibile);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 497, "VP", dettaglio.TFRDatiRiepilogativiImpostaComplessiva);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 498, "VP", dettaglio.TFRDatiRiepilogativiDetrazioniImposta);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 499, "VP", dettaglio.TFRDatiRiepilogativiDetrazioni200308);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 500, "VP", dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 501, "VP", dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 502, "VP", dettaglio.TFRDatiRiepilogativiRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 503, "VP", dettaglio.TFRDatiRiepilogativiRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 504, "VP", dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 505, "VP", dettaglio.TFRDatiRiepilogativiCompensaz332003);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 506, "VP", dettaglio.TFRDatiRiepilogativiCompensazPost2007);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 507, "VP", dettaglio.TFRDatiRiepilogativiRivalAssoggettate);
                        // Columns 508 to 510 close the 401 block: two tax codes and a share
                        // percentage.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 508, "CF", dettaglio.CodiceFiscaleDipendenteDeceduto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 509, "CF", dettaglio.CodiceFiscaleAventeDiritto);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 510, "PC", dettaglio.QuotaSpettanteIndennitaErogate);

                        // Annotations are attached only to the detail line with Rigo 1. A module
                        // without such a line gets none, and one with several Rigo 1 lines gets
                        // the list once per line.
                        if (rigo == 1)
                        {
                            // Annotation columns start at 601 and rise by one per code, in the
                            // order of datiannotazioni.
                            int colonna = 601;
                            foreach (var annotazione in datiannotazioni)
                            {
                                // Only 51 slots are available, 601 through 651. The loop still
                                // visits every annotation but writes nothing once the counter
                                // reaches 652. With 55 annotations, the first 51 are written and
                                // the last 4 are dropped.
                                if (colonna < 652)
                                {
                                    infofloppy("DB", azienda.CodiceFiscale, azi, rigo, colonna, "AN", annotazione.Codice);
                                    colonna++;
                                }
                            }
                        }

                        // Family-member fields occupy columns 701 to 719: spouse, first child, and
                        // one other dependant.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 701, "CB", dettaglio.FamiliariswConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 702, "CF", dettaglio.FamiliariConiugeCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 703, "N2", dettaglio.FamiliariConiugeMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 704, "CB", dettaglio.FamiliariswPrimoFiglio);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 705, "CB", dettaglio.FamiliariswPrimoFiglioDisabile);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 706, "CF", dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 707, "N2", dettaglio.FamiliariPrimoFiglioMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 708, "N2", dettaglio.FamiliariPrimoFiglioswMinore3anni);
                        // "C09" sits between 708 and 710, so slot 709 is keyed by a lettered
                        // string. Only this slot and C17 use the C prefix.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "C09", "PC", dettaglio.FamiliariPrimoFiglioPercDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 710, "CB", dettaglio.FamiliariPrimoFiglioPercDetraAlternativa);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 711, "CB", dettaglio.FamiliariAltroswFiglio);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 712, "CB", dettaglio.FamiliariAltroswAltroFamiliare);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 713, "CB", dettaglio.FamiliariAltroswDisabile);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 714, "CF", dettaglio.FamiliariAltroCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 715, "N2", dettaglio.FamiliariAltroMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 716, "N2", dettaglio.FamiliariAltroswMinore3Anni);
                        // "C17" takes slot 717 for the other dependant, in the same way that C09
                        // takes slot 709 for the first child.
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, "C17", "PC", dettaglio.FamiliariAltroPercDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 718, "CB", dettaglio.FamiliariAltroPercDetraAlternativa);
                        infofloppy("DB", azienda.CodiceFiscale, azi, rigo, 719, "PC", dettaglio.FamiiliariPercentualeFamiglieNumerose);
                        // Section DC starts here, with its own column numbering from 1 to 38 for
                        // the same row.
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 1, "N10", dettaglio.DatiPrevidenzialiMatricolaAzienda);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 2, "CB", dettaglio.DatiPrevidenzialiswINPS);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 3, "CB", dettaglio.DatiPrevidenzialiswAltroEnte);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 4, "VP", dettaglio.DatiPrevidenzialiImponibilePrevidenziale);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 5, "VP", dettaglio.DatiPrevidenzialiImponibileIVS);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 6, "VP", dettaglio.DatiPrevidenzialiContributiTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 7, "CB", dettaglio.DatiPrevidenzialiswTuttiMesiEMENS);
                        // Builds a twelve-character string of 1 and 0, one character per month
                        // from January to December, for column 8.
                        StringBuilder mesi = new StringBuilder();
                        for (int mese = 1; mese < 13; mese++)
                        {
                            // The property name is built from the month with two digits, so month
                            // 3 looks up DatiPrevidenzialiswUniemens03. GetProperty returns null
                            // for a missing name, which makes GetValue throw. A value that is not
                            // a bool turns into null through the as cast.
                            bool? messo = dettaglio.GetType().GetProperty("DatiPrevidenzialiswUniemens" + mese.ToString("00")).GetValue(dettaglio, null) as bool?;
                            // Only true gives "1". False and null both give "0", so if only
                            // January and December are set the string is "100000000001", and its
                            // length is twelve whatever the values.
                            if (messo == true)
                            {
                                mesi.Append("1");
                            }
                            else
                            {
                                mesi.Append("0");
                            }
                        }
                        // The CB12 tag receives the month string built above rather than a single
                        // flag.
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 8, "CB12", mesi.ToString());
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 9, "VP", dettaglio.DatiPrevidCollaboratoriCompensi);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 10, "VP", dettaglio.DatiPrevidCollaboratoriContributiDovuti);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 11, "VP", dettaglio.DatiPrevidCollaboratoriContributiTratten);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 12, "VP", dettaglio.DatiPrevidCollaboratoriContributiVersati);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 13, "CB", dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens);
                        // A new builder is needed here. Reusing the first one would append twelve
                        // more characters and give column 14 a 24-character string.
                        mesi = new StringBuilder();
                        for (int mese = 1; mese < 13; mese++)
                        {
                            // Same reflection pattern as for column 8, reading
                            // DatiPrevidenzialiswMesiCollab01 to 12 for the collaborator months.
                            bool? messo = dettaglio.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + mese.ToString("00")).GetValue(dettaglio, null) as bool?;
                            if (messo == true)
                            {
                                mesi.Append("1");
                            }
                            else
                            {
                                mesi.Append("0");
                            }
                        }
                        // Column 14 gets the collaborator month string, built with the same rules
                        // as column 8.
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 14, "CB12", mesi.ToString());
                        // Columns 15 to 32 hold the public-sector pension fields. Slot 19 is keyed
                        // "A19", and it is the only lettered key in DC.
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 15, "CF", dettaglio.INPDAPCodiceFiscaleAmministrazione);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 16, "AN", dettaglio.INPDAPCodiceIdentificativo);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 17, "AN", dettaglio.INPDAPCodiceIdentificativoMEF);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 18, "NP", dettaglio.INPDAPCassaPensionistica);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, "A19", "NP", dettaglio.INPDAPCassaPrevidenziale);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 20, "NP", dettaglio.INPDAPCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 21, "NP", dettaglio.INPDAPCassaENPDEP);
                        // The reference year uses the DA tag, while the amounts after it use VP.
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 22, "DA", dettaglio.INPDAPAnnoRiferimento);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 23, "VP", dettaglio.INPDAPImponibilePensionistico);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 24, "VP", dettaglio.INPDAPContributiPensionistici);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 25, "VP", dettaglio.INPDAPImponibiliiTFS);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 26, "VP", dettaglio.INPDAPContributiTFS);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 27, "VP", dettaglio.INPDAPImponibileTFR);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 28, "VP", dettaglio.INPDAPContributiTFR);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 29, "VP", dettaglio.INPDAPImponibileCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 30, "VP", dettaglio.INPDAPContributiCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 31, "VP", dettaglio.INPDAPImponibileENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 32, "VP", dettaglio.INPDAPContributiENPDEP);
                        // Columns 33 to 38 hold the INAIL fields. Start and end dates use the D4
                        // tag, and the PAT code uses N11.
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 33, "AN", dettaglio.INAILQualifica);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 34, "N11", dettaglio.INAILPAT);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 35, "D4", dettaglio.INAILDataInizio);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 36, "D4", dettaglio.INAILDataIFine);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 37, "AN", dettaglio.INAILCodiceComune);
                        infofloppy("DC", azienda.CodiceFiscale, azi, rigo, 38, "CB", dettaglio.INAILPersonaleViaggiante);
                        // Section DD starts here with columns 1 to 200. Some numbers, such as 6,
                        // 10, 15, 19, 24 and 29, are never written in this method, so those
                        // columns get no value from it.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 1, "N2", dettaglio.SaldoIrpefAPDichMese);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 2, "VP", dettaglio.SaldoIrpefAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 3, "VP", dettaglio.SaldoIrpefAPDichImpostaTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 4, "VP", dettaglio.SaldoIrpefAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 5, "VP", dettaglio.SaldoIrpefAPDichImportoEffetTrattenuto);
                        // Column 6 is skipped between the declarant's values and the spouse's
                        // values.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 7, "VP", dettaglio.SaldoIrpefAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 8, "VP", dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 9, "VP", dettaglio.SaldoIrpefAPConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 11, "VP", dettaglio.PrimaRataAccIrpefDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 12, "VP", dettaglio.PrimaRataAccIrpefDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 13, "VP", dettaglio.PrimaRataAccIrpefDichImpRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 14, "VP", dettaglio.PrimaRataAccIrpefDichImpEffTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 16, "VP", dettaglio.PrimaRataAccIrpefConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 17, "VP", dettaglio.PrimaRataAccIrpefConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 18, "VP", dettaglio.PrimaRataAccIrpefConiugeImpRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 20, "VP", dettaglio.AddRegionaleAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 21, "VP", dettaglio.AddRegionaleAPDichImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 22, "VP", dettaglio.AddRegionaleAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 23, "VP", dettaglio.AddRegionaleAPDichImportoEffTrattenuto);
                        // Region codes in 25 and 30 use the N2 tag, next to the amounts around
                        // them.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 25, "N2", dettaglio.AddRegionaleAPDichCodiceRegione);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 26, "VP", dettaglio.AddRegionaleAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 27, "VP", dettaglio.AddRegionaleAPConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 28, "VP", dettaglio.AddRegionaleAPConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 30, "N2", dettaglio.AddRegionaleAPConiugeCodiceRegione);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 31, "VP", dettaglio.SaldoAddComunAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 32, "VP", dettaglio.SaldoAddComunAPDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 33, "VP", dettaglio.SaldoAddComunAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 34, "VP", dettaglio.SaldoAddComunAPDichImportoEffTratt);
                        // Town codes in 36, 41, 47 and 52 use the AN tag.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 36, "AN", dettaglio.SaldoAddComunAPDichCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 37, "VP", dettaglio.SaldoAddComunAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 38, "VP", dettaglio.SaldoAddComunAPConiugeImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 39, "VP", dettaglio.SaldoAddComunAPConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 41, "AN", dettaglio.SaldoAddComunAPConiugeCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 42, "VP", dettaglio.AccontoAddizComDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 43, "VP", dettaglio.AccontoAddizComDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 44, "VP", dettaglio.AccontoAddizComDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 45, "VP", dettaglio.AccontoAddizComDichImportoEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 47, "AN", dettaglio.AccontoAddizComDichCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 48, "VP", dettaglio.AccontoAddizComConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 49, "VP", dettaglio.AccontoAddizComConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 50, "VP", dettaglio.AccontoAddizComConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 52, "AN", dettaglio.AccontoAddizComConiugeCodiceComune);
                        // Columns 53 to 60 hold the separate-taxation advance, declarant first and
                        // then spouse. Column 57 is skipped.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 53, "VP", dettaglio.AccontoTassSepDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 54, "VP", dettaglio.AccontoTassSepDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 55, "VP", dettaglio.AccontoTassSepDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 56, "VP", dettaglio.AccontoTassSepDichImportoEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 58, "VP", dettaglio.AccontoTassSepConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 59, "VP", dettaglio.AccontoTassSepConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 60, "VP", dettaglio.AccontoTassSepConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 62, "VP", dettaglio.ImpSostPremiProdDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 63, "VP", dettaglio.ImpSostPremiProdDichImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 64, "VP", dettaglio.ImpSostPremiProdDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 65, "VP", dettaglio.ImpSostPremiProdDichImportoEffTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 67, "VP", dettaglio.ImpSostPremiProdConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 68, "VP", dettaglio.ImpSostPremiProdConiugeImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 69, "VP", dettaglio.ImpSostPremiProdConiugeInteressi);
                        // Columns 71 to 96 hold flat-rate tax and solidarity contribution values,
                        // in groups of declarant and spouse, each group followed by a skipped
                        // column.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 71, "VP", dettaglio.CedolareDichiaranteImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 72, "VP", dettaglio.CedolareDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 73, "VP", dettaglio.CedolareDichiaranteImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 74, "VP", dettaglio.CedolareDichiaranteEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 76, "VP", dettaglio.CedolareSeccaConiugeImpTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 77, "VP", dettaglio.CedolareSeccaConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 78, "VP", dettaglio.CedolareSeccaConiugeImpRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 80, "VP", dettaglio.PrimaRataCedolareDichiaranteImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 81, "VP", dettaglio.PrimaRataCedolareDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 82, "VP", dettaglio.PrimaRataCedolareDichiaranteImpRimb);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 83, "VP", dettaglio.PrimaRataCedolareDichiaranteEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 85, "VP", dettaglio.PrimaRataCedolareConiugeImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 86, "VP", dettaglio.PrimaRataCedolareConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 87, "VP", dettaglio.PrimaRataCedolareConiugeeImpRimb);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 89, "VP", dettaglio.ContribSolidDichiaranteImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 90, "VP", dettaglio.ContribSolidDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 91, "VP", dettaglio.ContribSolidDichiaranteImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 92, "VP", dettaglio.ContribSolidDichiaranteEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 94, "VP", dettaglio.ContribSolidConiugeImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 95, "VP", dettaglio.ContribSolidConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 96, "VP", dettaglio.ContribSolidConiugeeImpRimb);
                        // Columns 98 to 101 hold the conguaglio type and outcome codes (AN) and
                        // two flags (CB).
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 98, "AN", dettaglio.AssistenzaFiscaleTipoConguaglio);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 99, "AN", dettaglio.AssistenzaFiscaleRettificativo);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 100, "CB", dettaglio.AssistenzaFiscaleswIntegrativo);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 101, "CB", dettaglio.AssistenzaFiscaleswMod730);
                        // Columns 102 to 120 hold the second instalments, with a month in N2 and
                        // outcome codes in AN at 107, 111, 116 and 120.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 102, "N2", dettaglio.SecondaRataAccIrpefDichMese);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 103, "VP", dettaglio.SecondaRataAccIrpefDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 104, "VP", dettaglio.SecondaRataAccIrpefDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 105, "VP", dettaglio.SecondaRataAccIrpefIDichmportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 106, "VP", dettaglio.SecondaRataAccIrpefDichImportoEffTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 107, "AN", dettaglio.SecondaRataAccIrpefDichEsito);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 108, "VP", dettaglio.SecondaRataAccIrpefConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 109, "VP", dettaglio.SecondaRataAccIrpefConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 110, "VP", dettaglio.SecondaRataAccIrpefIConiugeImportoRimb);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 111, "AN", dettaglio.SecondaRataAccIrpefConiugeEsito);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 112, "VP", dettaglio.SecondaRataCedolareDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 113, "VP", dettaglio.SecondaRataCedolareDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 114, "VP", dettaglio.SecondaRataCedolareIDichmportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 115, "VP", dettaglio.SecondaRataCedolareDichImportoEffTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 116, "AN", dettaglio.SecondaRataCedolareDichEsito);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 117, "VP", dettaglio.SecondaRataCedolareConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 118, "VP", dettaglio.SecondaRataCedolareConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 119, "VP", dettaglio.SecondaRataCedolareConiugeImportoRimb);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 120, "AN", dettaglio.SecondaRataCedolareConiugeEsito);
                        // Columns 121 to 146 hold the corrections. A month comes first, in 121,
                        // and a second month for the second instalment is in 142.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 121, "N2", dettaglio.RettificheMese);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 122, "VP", dettaglio.RettificheImpTratSaldoIrpefAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 123, "VP", dettaglio.RettificheImpTratSaldoIrpefAPConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 124, "VP", dettaglio.RettificheImpTratPrimaRataAccIrpefDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 125, "VP", dettaglio.RettificheImpTratPrimaRataAccIrpefCon);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 126, "VP", dettaglio.RettificheImpTratAddRegionaleAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 127, "VP", dettaglio.RettificheImpTratAddRegionaleAPConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 128, "VP", dettaglio.RettificheImpTratSaldoAddComunAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 129, "VP", dettaglio.RettificheImpTratSaldoAddComunAPConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 130, "VP", dettaglio.RettificheImpTratAccontoAddComunDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 131, "VP", dettaglio.RettificheImpTratAccontoAddComunConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 132, "VP", dettaglio.RettificheImpTratAccontoTassSeparataDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 133, "VP", dettaglio.RettificheImpTratAccontoTassSeparataCon);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 134, "VP", dettaglio.RettificheImpTratImpostaSostDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 135, "VP", dettaglio.RettificheImpTratImpostaSostConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 136, "VP", dettaglio.RettificheCedolareSeccaDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 137, "VP", dettaglio.RettificheCedolareSeccaConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 138, "VP", dettaglio.RettifichePrimaRataCedolareDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 139, "VP", dettaglio.RettifichePrimaRataCedolareConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 140, "VP", dettaglio.RettificheContribSolidDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 141, "VP", dettaglio.RettificheContribSolidConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 142, "N2", dettaglio.RettificheSecRataAccIrpefMeseDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 143, "VP", dettaglio.RettificheSecRataAccIrpefImpTrattDich);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 144, "VP", dettaglio.RettificheSecRataAccIrpefImpTrattConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 145, "VP", dettaglio.RettificheSecondaRataCedolareDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 146, "VP", dettaglio.RettificheSecondaRataCedolareConiuge);
                        // Column 147 is an outcome code, written with the AN tag between the
                        // correction amounts and the not-reimbursed amounts.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 147, "AN", dettaglio.AssistenzaFiscaleEsitoConguagli);
                        // Columns 148 to 195 list the amounts not reimbursed and not withheld, in
                        // pairs for declarant and spouse.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 148, "VP", dettaglio.SaldoIrpefAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 149, "VP", dettaglio.SaldoIrpefAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 150, "VP", dettaglio.SaldoIrpefAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 151, "VP", dettaglio.SaldoIrpefAPConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 152, "VP", dettaglio.PrimaRataAccIrpefDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 153, "VP", dettaglio.PrimaRataAccIrpefDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 154, "VP", dettaglio.PrimaRataAccIrpefConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 155, "VP", dettaglio.PrimaRataAccIrpefConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 156, "VP", dettaglio.AddRegionaleAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 157, "VP", dettaglio.AddRegionaleAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 158, "VP", dettaglio.AddRegionaleAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 159, "VP", dettaglio.AddRegionaleAPConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 160, "VP", dettaglio.AccontoAddComunDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 161, "VP", dettaglio.AccontoAddComunDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 162, "VP", dettaglio.AccontoAddComunConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 163, "VP", dettaglio.AccontoAddComunConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 164, "VP", dettaglio.SaldoAddComunAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 165, "VP", dettaglio.SaldoAddComunAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 166, "VP", dettaglio.SaldoAddComunAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 167, "VP", dettaglio.SaldoAddComunAPConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 168, "VP", dettaglio.SecondaRataAccIrpefDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 169, "VP", dettaglio.SecondaRataAccIrpefDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 170, "VP", dettaglio.SecondaRataAccIrpefConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 171, "VP", dettaglio.SecondaRataAccIrpefConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 172, "VP", dettaglio.AccontoTassSeparataDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 173, "VP", dettaglio.AccontoTassSeparataDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 174, "VP", dettaglio.AccontoTassSeparataConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 175, "VP", dettaglio.AccontoTassSeparataConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 176, "VP", dettaglio.ImpostaSostPremiDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 177, "VP", dettaglio.ImpostaSostPremiDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 178, "VP", dettaglio.ImpostaSostPremiConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 179, "VP", dettaglio.ImpostaSostPremiConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 180, "VP", dettaglio.CedolareSeccaDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 181, "VP", dettaglio.CedolareSeccaDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 182, "VP", dettaglio.CedolareSeccaConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 183, "VP", dettaglio.CedolareSeccaConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 184, "VP", dettaglio.PrimaRataCedolareDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 185, "VP", dettaglio.PrimaRataCedolareDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 186, "VP", dettaglio.PrimaRataCedolareConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 187, "VP", dettaglio.PrimaRataCedolareConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 188, "VP", dettaglio.SecondaRataCedolareDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 189, "VP", dettaglio.SecondaRataCedolareDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 190, "VP", dettaglio.SecondaRataCedolareConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 191, "VP", dettaglio.SecondaRataCedolareConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 192, "VP", dettaglio.ContribSolidDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 193, "VP", dettaglio.ContribSolidDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 194, "VP", dettaglio.ContribSolidConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 195, "VP", dettaglio.ContribSolidConiugeNonTrattenuto);
                        // Columns 196 to 200 close DD: a flag, a tax code, a five-digit register
                        // number and two D4 dates of receipt.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 196, "CB", dettaglio.AssistenzaPrestataDalSostituto);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 197, "CF", dettaglio.AssistenzaFiscaleCodiceFiscale);
                        // The N5 tag is used only here.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 198, "N5", dettaglio.NumeroIscrizioneAlboCAAF);
                        // Both receipt dates use D4, the same tag as the INAIL dates in DC.
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 199, "D4", dettaglio.DataRicezione730);
                        infofloppy("DD", azienda.CodiceFiscale, azi, rigo, 200, "D4", dettaglio.DataRicezione730Rettificativo);
                    }
                    // The record is written once per module, after all of bridator rows. It holds the
                    // fields gathered in recorddati since intestarigo started it.
                    scrivirecord(file770, recorddati);
                }
            }
        }
    }
}
