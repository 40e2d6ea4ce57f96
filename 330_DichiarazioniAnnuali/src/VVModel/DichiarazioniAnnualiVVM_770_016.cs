/*
 * Builds, for one company, the per-recipient records of an annual 770 telematic file for income
 * year 2014, from header rows, detail rows and annotations fetched in one call to provider.
 * Headers are grouped by IdEstinto, with null forming its own group, and are taken in Progressivo
 * order inside each group. For every header, intestarigo opens a "G" record, a long run of
 * infofloppy calls adds fields under the codes "DA", "DB", "DC" and "DD", and scrivirecord then
 * writes recorddati to the StreamWriter. The instance members cfpercipiente, StringaStampa and
 * recorddati are shared with these calls, so that order must be kept within each header.
 */
using System;
using ControlliTelematici;
using Libreria;
using System.Windows;
using GestioneAnagrafica.Model;
using LibreriaSql.BDApplicazione.PagheTorrorix;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Collections.Generic;
using System.Windows.Controls;
using GestioneAnagrafica.ModelEF;
using libreriapaghe = LibreriaPaghe.Model;
using AnagraficaEF = GestioneAnagrafica.ModelEF;
using Microsoft.EntityFrameworkCore.Storage;
using LibreriaGestioneAnagrafica.Servizi.Managers;
using System.Text;
using Newtonsoft.Json;
using System.Reflection;
using GestioneAnagrafica.ModelSql;
using GestioneAnagrafica.Enum;
using Exceptions;
using LibreriaGestioneAnagrafica.Utility;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.VVModel {
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel {
        #region 770 anno 2014

        /// <summary>
        /// Returns nothing and has no try/catch, so any exception from the provider, from parsing
        /// or from reflection stops the export partway through. Records already written by
        /// scrivirecord stay in the writer. The StreamWriter is only handed to scrivirecord and is
        /// neither opened nor disposed here, so the caller owns its lifetime. Output order is:
        /// IdEstinto groups in the order ListProgr yields them, then headers by Progressivo, then
        /// detail rows by Rigo.
        /// </summary>
        private void FileTelematicoLD2014(Aziende azienda, StreamWriter file770) {
            var datiEreditieStornati = new ObservableCollection<Ldtestata770>();
            var recordDettaglioEredi = new ObservableCollection<Lddettaglio770>();
            var annotazioni = new ObservableCollection<Annotazioni770>();

            // The three collections are out arguments, so the instances created just above are
            // replaced by whatever the provider returns. The data is selected by the company and
            // the AnnoRedditi member; the two null arguments are passed through as they are. The
            // annotations come back for the whole company and are not filtered per header anywhere
            // in this method.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out datiEreditieStornati, out recordDettaglioEredi, out annotazioni);

            PercipienteStampa percipienteStampaEstinto = null;

            // Collects one entry per distinct IdEstinto value, and null counts as a value of its
            // own. Headers with no estinto therefore still form a group and are exported. Wrapping
            // the query in an ObservableCollection runs it once, so the outer loop walks a fixed
            // list.
            var ListProgr = new ObservableCollection<int?>(datiEreditieStornati.Select(x => x.IdEstinto).Distinct());

            foreach (var idestinto in ListProgr) {
                percipienteStampaEstinto = null;

                // For nullable ints, == treats null == null as true. The group whose key is null
                // therefore picks up exactly the headers with a null IdEstinto. If two headers
                // share a Progressivo, both are written, and each one collects the same detail
                // rows, because those rows are keyed only by that number.
                foreach (var progressivo in datiEreditieStornati.Where(w => w.IdEstinto == idestinto).OrderBy(o => o.Progressivo)) {
                    // The header's Progressivo is used for two things: it is the record id passed
                    // to every infofloppy call for this header, and it is the key used to collect
                    // the detail rows further down.
                    var id = progressivo.Progressivo;
                    // Recipient personal data is fetched again for every header, with nothing
                    // cached, so a person who appears under several headers triggers several
                    // lookups. The result is dereferenced right away with no null check. A null
                    // result would stop the export with a NullReferenceException.
                    var percipientestampa = this.provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);
                    // Overwritten once per header. After the loop it still holds the message for
                    // the last header processed, built from the company name and the recipient
                    // name.
                    StringaStampa = "Creazione record di tipo G del volume " + azienda.RagionprineVane + " " +
                                    percipientestampa.RagionprineVane;

                    // Set on the instance before intestarigo and before any field call for this
                    // header. Any member that reads cfpercipiente while this header is being built
                    // sees the current recipient's fiscal code and not the previous one's.
                    this.cfpercipiente = percipientestampa.CodiceFiscale;

                    // Called once per header and before all of its infofloppy calls. The record
                    // type "G", the company fiscal code and the header Progressivo are passed;
                    // infofloppy and scrivirecord are only called after it.
                    intestarigo("G", azienda.CodiceFiscale, progressivo.Progressivo);
                    // Only headers in a non-null IdEstinto group get this value, which is placed
                    // at row 0, field 0, ahead of the row 1 fields. The fiscal code comes from a
                    // provider lookup repeated for each header in the group.
                    if (idestinto != null)
                        infofloppy("DA", azienda.CodiceFiscale, id, 0, 0, "CF", provider.GetCodiceFiscaleEstinto(idestinto));
                    // The recipient's personal data goes to "DA" row 1, fields 1 to 19, in this
                    // fixed order. Fields 5, 8 and 11 are conditional, so a header can have gaps
                    // at those numbers.
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 1, "CF", percipientestampa.CodiceFiscale);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 2, "AN", percipientestampa.Cognome);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 3, "AN", percipientestampa.Nome);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 4, "AN", percipientestampa.Sesso);

                    // A null or empty birth date skips field 5 completely, so nothing is passed
                    // for it rather than an empty date.
                    if (!string.IsNullOrEmpty(percipientestampa.DataNascita)) {
                        // The stored text is read by position: day from characters 0–1, month from
                        // 3–4, year from 6 onward. For example, "25/12/1980" gives year 1980,
                        // month 12, day 25. Text too short for these substrings, non-digit parts
                        // or an impossible date throws, and the export stops.
                        DateTime Data = new DateTime(Convert.ToInt16(percipientestampa.DataNascita.Substring(6)),
                            Convert.ToInt16(percipientestampa.DataNascita.Substring(3, 2)),
                            Convert.ToInt16(percipientestampa.DataNascita.Substring(0, 2)));
                        // The value is passed as a DateTime built above, not as the original
                        // string. Field 9 below passes the header's DataIscrizioneFondo directly.
                        infofloppy("DA", azienda.CodiceFiscale, id, 1, 5, "DT", Data);
                    }
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 6, "AN", percipientestampa.ComuneNascita);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 7, "PN", percipientestampa.ProvinciaNascita);
                    // Only a non-null value is turned into text with ToString and written. A null
                    // leaves field 8 unset for this header.
                    if (progressivo.PrevidenzaComplementare != null)
                        infofloppy("DA", azienda.CodiceFiscale, id, 1, 8, "AN", progressivo.PrevidenzaComplementare.ToString());
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 9, "DT", progressivo.DataIscrizioneFondo);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 10, "AN", progressivo.CategorieParticolari);
                    // The literal "4" goes into field 11 only for headers that belong to an
                    // estinto group. Headers in the null group never receive field 11 from this
                    // method.
                    if (idestinto != null)
                        infofloppy("DA", azienda.CodiceFiscale, id, 1, 11, "AN", "4");
                    // Fields 12 to 19 copy residence data straight from the recipient lookup. Only
                    // 12–14 and 17–19 include a third value, while 15–16 pass two, so field 17
                    // follows 16 with no gap.
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 12, "AN", percipientestampa.ComuneAnnoPrecedente);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 13, "AN", percipientestampa.ProvAnnoPrecedente);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 14, "AN", percipientestampa.IstatAnnoPrecedente);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 15, "AN", percipientestampa.ComuneAnnoRedditi);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 16, "AN", percipientestampa.ProvAnnoRedditi);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 17, "AN", percipientestampa.ComuneAnnoSuccessivo);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 18, "AN", percipientestampa.ProvAnnoSuccessivo);
                    infofloppy("DA", azienda.CodiceFiscale, id, 1, 19, "AN", percipientestampa.IstatAnnoSuccessivo);

                    // Detail rows are matched by IdLdtestata770 equal to the header's Progressivo.
                    // Ordering by Rigo writes the modules in ascending row order. A header with no
                    // detail rows still gets bridator DA fields and is still written.
                    foreach (var item in recordDettaglioEredi.Where(w => w.IdLdtestata770 == progressivo.Progressivo)
                        .OrderBy(o => o.Rigo)) {
                        // Rigo is passed as the row argument of every "DB", "DC" and "DD" field.
                        // The same field number therefore exists once per detail row of the
                        // header, for example field 1 at row 1 and again at row 2.
                        var nRigo = item.Rigo;
                        // The first "DB" block covers fields 1 to 39 in ascending order. Nearly
                        // all of them pass amounts taken straight from the detail row, with no
                        // change.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 1, "VP", item.RedditiDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 2, "VP", item.RedditiNoDetrazioni);
                        // The day count is capped at 365 and null passes through unchanged. For
                        // example, 400 becomes 365, 200 stays 200, and null stays null, because
                        // GetValueOrDefault gives 0 and the comparison fails. Field 4 on the next
                        // line is not capped.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 3, "N3", (item.GiorniDetrazioni.GetValueOrDefault() > 365 && item.GiorniDetrazioni != null ? (short?)365 : item.GiorniDetrazioni));
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 4, "N3", item.GiorniPensione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 5, "VP", item.RitenuteIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 6, "VP", item.AddizionaleRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 7, "VP", item.AddizionaleRegionaleAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 8, "VP", item.AddizionaleRegionaleRapportiCessati);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 9, "VP", item.AddizionaleComunaleSaldoAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 10, "VP", item.AddizionaleComunaleAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 11, "VP", item.AddizionaleComunaleSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 12, "VP", item.AddizionaleComunaleRapportiCessati);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 13, "VP", item.AddizionaleComunaleAccontoAnnoSuccessivo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 14, "VP", item.RitenuteIrpefSospese);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 15, "VP", item.AddizionaleRegionaleSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 16, "VP", item.AddizionaleRegionaleSospesaPerTrattenute);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 17, "VP", item.AddizionaleComunaleSospesaAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 18, "VP", item.AddizionaleComunaleSospesaSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 19, "VP", item.AddizionaleComunaleSospesaTratSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 20, "VP", item.AddizionaleComunaleSospesaTratAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 21, "VP", item.PrimoAccontoIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 22, "VP", item.SecondoAccontoIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 23, "VP", item.AccontiSospesi);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 24, "VP", item.AccontoAddizionaleComunale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 25, "VP", item.AccontoAddizionaleComunaleSospeso);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 26, "VP", item.CedolareSeccaPrimaRataAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 27, "VP", item.CedolareSeccaSecondaRataAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 28, "VP", item.CedolareSeccaAccontiSospesi);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 29, "VP", item.AssistenzaFiscaleSospesaSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 30, "VP", item.AssistenzaFiscaleSospesaRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 31, "VP", item.AssistenzaFiscaleSospesaComunale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 32, "VP", item.AssistenzaFiscaleSospesaTassazioneSep);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 33, "VP", item.ImpostaSostitutiva);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 34, "VP", item.AssistenzaFiscaleSospesaCedolareLocaz);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 35, "VP", item.AssistenzaFiscaleSospesaContribSolid);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 36, "VP", item.CreditoIrpefNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 37, "VP", item.CreditoRegionaleNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 38, "VP", item.CreditoComunaleNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 39, "VP", item.CreditoCedolareNonRimborsato);
                        // Numbering jumps from 39 to 101, so "DB" field numbers 40 to 100 are
                        // never passed by this method. Fields 101 to 117 follow in order, and then
                        // the run resumes at 120.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 101, "VP", item.ImpostaLorda);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 102, "VP", item.DetrazioniFamiliari);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 103, "VP", item.DetrazioniFamiglieNumerose);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 104, "VP", item.CreditoFamiglieNumerose);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 105, "VP", item.CreditoFamiglieNumeroseNonRiconosciuto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 106, "VP", item.CreditoFamiglieNumeroseRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 107, "VP", item.DetrazioniLavoroDipendente);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 108, "VP", item.DetrazioniOneri);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 109, "VP", item.DetrazioniCanoniLocazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 110, "VP", item.CreditoPerCanoni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 111, "VP", item.CreditoPerCanoniNonRiconosciuto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 112, "VP", item.CreditoPerCanoniRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 113, "VP", item.TotaleDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 114, "VP", item.CreditoImpostaEstero);
                        // The literal "DA" here is the sixth argument, not the first. Its role
                        // comes from where it sits in the call, even though the same text also
                        // names a block of fields.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 115, "DA", item.AnnoRedditoEstero);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 116, "VP", item.RedditoEstero);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 117, "VP", item.ImpostaEstero);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 120, "VP", item.ContibutiPrevCompEsclPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 121, "VP", item.ContibutiPrevCompNonEsclPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 122, "VP", item.ContibutiPrevCompPrimaOccupazAnno);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 123, "VP", item.ContibutiPrevCompEccedenti);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 124, "VP", item.ContibutiPrevCompPrimaOccupazTotale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 125, "VP", item.Differenziale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 126, "VP", item.AnniResidui);
                        // The "NP" code appears among amount fields. Field 128, on the next line,
                        // passes a fiscal code that belongs to the same detail row.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 127, "NP", item.PrevCompFamiliariACarico);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 128, "CF", item.CodiceFiscFamiliareACarico);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 129, "VP", item.TotaleOneriEsclusiPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 130, "VP", item.TotaleOneriNoEsclusiPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 131, "VP", item.TotaleOneriDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 132, "VP", item.ContributiEntiAssistenziali);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 133, "CN", item.CodiceFiscaleEnti);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 134, "CB", item.AssicurazioniSanitarie);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 135, "CB", item.ApplicazioneMaggioreRitenuta);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 136, "AN", item.CasiParticolari);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 137, "VP", item.ContributoSolidarieta);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 138, "VP", item.ContributoSolidarietaSospeso);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 139, "N3", item.GiorniMarittimi);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 140, "VP", item.AltriRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 141, "VP", item.AbitazionePrincipale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 142, "N3", item.PeriodoPensione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 143, "AN", item.RedditiEsentiCodice);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 144, "AN", item.RedditiEsenti);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 145, "DA", item.AnnoBonusStockOption);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 146, "VP", item.EccedenzaBonusStockOption);
                        // A new block starts at 201 after field 146. Numbers 147 to 200 of "DB"
                        // are not used by this method.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 201, "VP", item.IrpefPost2802AnnoPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 202, "VP", item.IrpefPost2802);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 203, "VP", item.IrpefDaVersare);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 204, "VP", item.RedditoCompresoPunto1);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 205, "VP", item.RedditoCompresoPunto2);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 206, "CF", item.CodiceFiscaleAltro);
                        // The text is parsed with int.Parse only when it is non-empty. Null or
                        // empty skips field 207. Text that is not an integer throws
                        // FormatException and stops the export.
                        if (!string.IsNullOrEmpty(item.TipoPassaggio))
                            infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 207, "N1", int.Parse(item.TipoPassaggio));

                        // Same rule as TipoPassaggio: empty skips field 208, and non-numeric text
                        // throws.
                        if (!string.IsNullOrEmpty(item.TipoReddito))
                            infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 208, "N1", int.Parse(item.TipoReddito));
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 209, "VP", item.RedditoConguagliato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 210, "VP", item.StraordinarioConguagliato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 211, "VP", item.RitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 212, "VP", item.RitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 213, "VP", item.ImpostaSostitutivaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 214, "VP", item.ImpostaSostitutivaSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 215, "VP", item.AddizionaleRegionaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 216, "VP", item.AddizionaleRegionaleSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 217, "VP", item.AddizionaleComunaleAccontoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 218, "VP", item.AddizionaleComunaleSaldoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 219, "VP", item.AddizionaleComunaleSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 220, "VP", item.AddizionaleComunaleAccontoSospesaAltro);

                        // A block numbered 251 to 261 follows 220 with no fields in between. It
                        // mixes amounts, flags passed with "CB" and one fiscal code.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 251, "VP", item.IncrementoProdTotaleRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 252, "VP", item.IncrementoProdTotaleRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 253, "VP", item.IncrementoProdRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 254, "CB", item.IncrementoProdVedereIstruzioni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 255, "VP", item.IncrementoProdRedditiNonImponibili);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 256, "CF", item.IncrementoProdCodiceFiscaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 257, "VP", item.IncrementoProdRedditiAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 258, "VP", item.IncrementoProdRitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 259, "VP", item.IncrementoProdRitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 260, "CB", item.IncrementoProdVedereIstruzioniAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 261, "VP", item.IncrementoProdRedditiNonImpAltro);

                        // A block runs from 301 to 316. It breaks at 313, where two string-named
                        // fields appear instead.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 301, "VP", item.TitoloImpostaTotaleRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 302, "VP", item.TitoloImpostaTotaleRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 303, "VP", item.TitoloImpostaTotaleAddizionaleRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 304, "VP", item.TitoloImpostaTotaleIrpefSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 305, "VP", item.TitoloImpostaAddRegSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 306, "NP", item.TitoloImpostaCausale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 307, "VP", item.TitoloImpostaRedditiAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 308, "AN", item.TitoloImpostaTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 309, "VP", item.TitoloImpostaRitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 310, "VP", item.TitoloImpostaAddizRegionaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 311, "VP", item.TitoloImpostaRitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 312, "VP", item.TitoloImpostaAddizRegSospesaAltro);
                        // The numeric run goes 312, then 314. These two calls use the string
                        // identifiers "A13" and "B13" in the gap and pass years and months as
                        // separate values. infofloppy is therefore called with a string field id
                        // here and with an int elsewhere.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A13", "N2", item.TitoloImpostaAnniPartecipazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B13", "N2", item.TitoloImpostaMesiPartecipazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 314, "PC", item.TitoloImpostaAliquota);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 315, "PC", item.TitoloImpostaAnticReintegrate);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 316, "CF", item.TitoloImpostaCodiceFiscale);

                        // A block runs from 351 to 362. Fields 355 and 361 pass year-like values
                        // with the "DA" code and sit among the amounts.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 351, "VP", item.TassSeparataCompensiDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 352, "VP", item.TassSeparataCompensiNoDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 353, "VP", item.TassSeparataRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 354, "VP", item.TassSeparataRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 355, "DA", item.TassSeparataAnnoSuccessione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 356, "VP", item.TassSeparataCompensiAltroDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 357, "VP", item.TassSeparataCompensiAltroNoDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 358, "VP", item.TassSeparataRitentuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 359, "VP", item.TassSeparataRitentuteAltroSospese);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 360, "VP", item.TassSeparataDetrazioniAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 361, "DA", item.TassSeparataPeriodoImpostaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 362, "CF", item.TassSeparataCodiceFiscaleAltro);

                        // A block starts at 401 and runs in order to 419. After that the 420–422
                        // gap is filled by string identifiers.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 401, "VP", item.TFRSommeAnno);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 402, "VP", item.TFRAccontiAnno);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 403, "VP", item.TFRDetrazioniAnno);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 404, "VP", item.TFRRitenuteAnno);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 405, "VP", item.TFRRitenuteSospeseAnno);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 406, "VP", item.TFRRitenuteAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 407, "VP", item.TFRRitenuteAnniPrecedentiSospese);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 408, "VP", item.TFRQuoteSpettanti2122);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 409, "VP", item.TFRAccantonamentoAl2000);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 410, "VP", item.TFRAccantonamentoDal2001);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 411, "VP", item.TFRVersatoAlFondoAl2000);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 412, "VP", item.TFRVersatoAlFondoDal2001);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 413, "VP", item.TFRVersatoAlFondoDal2007);
                        // Start and end dates are passed through unchanged with the "DT" code. The
                        // DA birth date, by contrast, is rebuilt from text before it is passed.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 414, "DT", item.TFRDataInizioRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 415, "DT", item.TFRDataCessazioneRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 416, "VP", item.TFRQuotaEccedente);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 417, "NP", item.TFRGiorniSospensione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 418, "CB", item.TFRswTempoDeterminato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 419, "CF", item.TFRCodiceFiscaleOperazioniStraordinarie);

                        // "A20" to "B22" fill the numbers 420 to 422 as pairs of years and months.
                        // Each "A" value uses "NP" and each "B" value uses "N2".
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A20", "NP", item.TFRAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B20", "N2", item.TFRMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A21", "NP", item.TFRAnnoConvenzionale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B21", "N2", item.TFRMesiConvenzionale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A22", "NP", item.TFRAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B22", "N2", item.TFRMesiPartTime);
                        // Numbering resumes at 423 after the string-identified pairs and continues
                        // without gaps to 434.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 423, "PC", item.TFRPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 424, "VP", item.TFRIndennitaEquipollenteErogata);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 425, "AN", item.TFRTitoloIndennitaEquipollenteErogata);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 426, "NP", item.TFRIndennitaEquipollenteRata);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 427, "NP", item.TFRIndennitaEquipollenteTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 428, "VP", item.TFRIndennitaEquipollenteAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 429, "DA", item.TFRIndennitaEquipollAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 430, "VP", item.TFRAltreIndennitaErogate);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 431, "AN", item.TFRAltreIndennitaErogateTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 432, "VP", item.TFRAltreIndennitaErogateAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 433, "DA", item.TFRAltreIndennitaAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 434, "CF", item.TFRAltreIndennitaCodFiscaleSostituto);
                        // "A35" to "B37" fill numbers 435 to 437 with the same code split as the
                        // 420s: "NP" for A and "N2" for B. Numbering then resumes at 438.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A35", "NP", item.TFR2000IndEquipAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B35", "N2", item.TFR2000IndEquipMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A36", "NP", item.TFR2000IndEquipAnniConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B36", "N2", item.TFR2000IndEquipMesiConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A37", "NP", item.TFR2000IndEquipAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B37", "N2", item.TFR2000IndEquipMesiiPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 438, "PC", item.TFR2000IndEquipPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 439, "VP", item.TFR2000IndEquipAmmontareMaturato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 440, "VP", item.TFR2000IndEquipAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 441, "AN", item.TFR2000IndEquipAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 442, "NP", item.TFR2000IndEquipRata);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 443, "NP", item.TFR2000IndEquipTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 444, "NP", item.TFR2000IndEquipAmmontareErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 445, "DA", item.TFR2000IndEquipAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 446, "VP", item.TFR2000IndEquipAmmontareDestinatoAFondo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 447, "PC", item.TFR2000IndEquiPercentualeDestinatoAFondo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 448, "VP", item.TFR2000IndEquipRiduzioniFondo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 449, "VP", item.TFR2000AltreIndenAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 450, "AN", item.TFR2000AltreIndenAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 451, "VP", item.TFR2000AltreIndenAmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 452, "DA", item.TFR2000AltreIndenAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 453, "CF", item.TFR2000AltreIndenCodFiscSostituto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 454, "CB", item.TFR2001DatoreLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 455, "CB", item.TFR2001FondoTesoreria);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 456, "CF", item.TFR2001CFDatoreLavoro);
                        // "A57" to "B59" fill numbers 457 to 459. Unlike the 420s and 430s, both
                        // halves here pass "N2".
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A57", "N2", item.TFR2001IndEquipAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B57", "N2", item.TFR2001IndEquipMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A58", "N2", item.TFR2001IndEquipAnniConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B58", "N2", item.TFR2001IndEquipMesiiConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A59", "N2", item.TFR2001IndEquipAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B59", "N2", item.TFR2001IndEquipMesiPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 460, "PC", item.TFR2001IndEquipPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 461, "VP", item.TFR2001IndEquipImportoMaturato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 462, "VP", item.TFR2001IndEquipAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 463, "AN", item.TFR2001IndEquipAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 464, "NP", item.TFR2001IndEquipAmmontareErogRata);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 465, "NP", item.TFR2001IndEquipAmmontareErogTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 466, "NP", item.TFR2001IndEquipAmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 467, "DA", item.TFR2001IndEquipAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 468, "VP", item.TFR2001IndEquipAmmontareDestinatoFondo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 469, "VP", item.TFR2001AltreIndenAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 470, "AN", item.TFR2001AltreIndenAmmontareErogatoTitoli);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 471, "VP", item.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 472, "DA", item.TFR2001AltreIndenAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 473, "CF", item.TFR2001IncentivoEsodoCodFiscSostituto);
                        // A single-digit value is passed with "N1" and is not parsed. Fields 207
                        // and 208, by contrast, parse their text with int.Parse.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 474, "N1", item.FormaCapitaleNaturaIscritto);
                        // "A75"/"B75" fill number 475 between 474 and 476, again as a years/months
                        // pair with "N2" on both halves.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A75", "N2", item.FormaCapitaleAnniContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B75", "N2", item.FormaCapitaleMesiContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 476, "VP", item.FormaCapitaleAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 477, "AN", item.FormaCapitaleAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 478, "VP", item.FormaCapitaleAmmontareErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 479, "DA", item.FormaCapitaleAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 480, "CF", item.FormaCapitaleCodiceFiscaleSostituto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 481, "NP", item.FormaCapitaleCasella478);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 482, "VP", item.FormaCapitaleTFRDestinatoFondo);
                        // "A83"/"B83" fill number 483. Numbering then continues from 484 to 495.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A83", "N2", item.FormaCapitale2001AnniContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B83", "N2", item.FormaCapitale2001MesiContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 484, "VP", item.FormaCapitale2001AmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 485, "AN", item.FormaCapitale2001AmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 486, "VP", item.FormaCapitale2001AmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 487, "DA", item.FormaCapitale2001AnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 488, "VP", item.FormaCapitale2001RedditiGiaAssoggettati);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 489, "VP", item.FormaCapitale2001VecchiIscritti);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 490, "VP", item.FormaCapitaleRetribuzioneBiennio);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 491, "PC", item.FormaCapitaleAliquota);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 492, "VP", item.TFRRapportiCessatiErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 493, "VP", item.TFRRapportiCessatiTotaleImponibile);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 494, "VP", item.TFRDatiRiepilogativiRedditoRiferimento);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 495, "CB", item.TFRDatiRiepilogativiVedereIstruzioni);
                        // "A96"/"B96" and "A97"/"B97" fill numbers 496 and 497. Each pair is a
                        // percentage with "PC" and a text value with "AN", not years and months.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A96", "PC", item.TFRDatiRiepilogativiAliquota1);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B96", "AN", item.TFRDatiRiepilogativiClausola1);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "A97", "PC", item.TFRDatiRiepilogativiAliquota2);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "B97", "AN", item.TFRDatiRiepilogativiClausola2);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 498, "VP", item.TFRDatiRiepilogativiRiduzioni);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 499, "VP", item.TFRDatiRiepilogativiTotaleImponibile);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 500, "VP", item.TFRDatiRiepilogativiImpostaComplessiva);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 501, "VP", item.TFRDatiRiepilogativiDetrazioniImposta);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 502, "VP", item.TFRDatiRiepilogativiDetrazioni200308);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 503, "VP", item.TFRDatiRiepilogativiRitenuteAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 504, "VP", item.TFRDatiRiepilogativiRitenAnniPrecSospese);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 505, "VP", item.TFRDatiRiepilogativiRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 506, "VP", item.TFRDatiRiepilogativiRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 507, "VP", item.TFRDatiRiepilogativiImportoTassOrdinaria);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 508, "VP", item.TFRDatiRiepilogativiTassOrdAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 509, "VP", item.TFRDatiRiepilogativiCompensaz332003);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 510, "VP", item.TFRDatiRiepilogativiCompensazPost2007);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 511, "VP", item.TFRDatiRiepilogativiRivalAssoggettate);
                        // The run ends at 514 with two fiscal codes and a percentage. The next
                        // numbers used by this method are 601 and up for annotations, then 701 and
                        // up.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 512, "CF", item.CodiceFiscaleDipendenteDeceduto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 513, "CF", item.CodiceFiscaleAventeDiritto);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 514, "PC", item.QuotaSpettanteIndennitaErogate);

                        // Annotations are written only when the detail row's Rigo is 1. They are
                        // the same company-wide list for every header, so each header with a Rigo
                        // 1 row repeats them. A header with no Rigo 1 row gets none.
                        if (nRigo == 1) {
                            // Annotation field numbers start at 601 and go up by one for each
                            // annotation written.
                            var indice = 601;

                            // Every annotation is visited, but only while indice is below 655, so
                            // at most 54 codes are written (601 to 654). For example, 3
                            // annotations fill 601, 602 and 603, while a 60th annotation is
                            // skipped without any message.
                            foreach (var item1 in annotazioni) {
                                if (indice < 655) {
                                    infofloppy("DB", azienda.CodiceFiscale, id, nRigo, indice, "AN", item1.Codice);
                                    indice++;
                                }
                            }
                        }

                        // The 700 block holds spouse, first child and other family members, fields
                        // 701 to 719. Flags use "CB" and month counts use "N2".
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 701, "CB", item.FamiliariswConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 702, "CF", item.FamiliariConiugeCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 703, "N2", item.FamiliariConiugeMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 704, "CB", item.FamiliariswPrimoFiglio);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 705, "CB", item.FamiliariswPrimoFiglioDisabile);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 706, "CF", item.FamiliariPrimoFiglioCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 707, "N2", item.FamiliariPrimoFiglioMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 708, "N2", item.FamiliariPrimoFiglioswMinore3anni);
                        // "C09" replaces 709 in the numeric run, which jumps from 708 to 710.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "C09", "PC", item.FamiliariPrimoFiglioPercDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 710, "CB", item.FamiliariPrimoFiglioPercDetraAlternativa);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 711, "CB", item.FamiliariAltroswFiglio);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 712, "CB", item.FamiliariAltroswAltroFamiliare);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 713, "CB", item.FamiliariAltroswDisabile);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 714, "CF", item.FamiliariAltroCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 715, "N2", item.FamiliariAltroMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 716, "N2", item.FamiliariAltroswMinore3Anni);
                        // "C17" replaces 717, in the same way as "C09" does for the first child.
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, "C17", "PC", item.FamiliariAltroPercDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 718, "CB", item.FamiliariAltroPercDetraAlternativa);
                        infofloppy("DB", azienda.CodiceFiscale, id, nRigo, 719, "PC", item.FamiiliariPercentualeFamiglieNumerose);

                        // The first argument changes to "DC", and field numbering restarts at 1
                        // with the same header id and row. The values come from the same detail
                        // row as the "DB" fields above.
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 1, "N10", item.DatiPrevidenzialiMatricolaAzienda);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 2, "CB", item.DatiPrevidenzialiswINPS);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 3, "CB", item.DatiPrevidenzialiswAltroEnte);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 4, "VP", item.DatiPrevidenzialiImponibilePrevidenziale);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 5, "VP", item.DatiPrevidenzialiImponibileIVS);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 6, "VP", item.DatiPrevidenzialiContributiTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 7, "CB", item.DatiPrevidenzialiswTuttiMesiEMENS);

                        // Twelve monthly flags are combined into one string and passed as a single
                        // field, with no separate call per month.
                        StringBuilder bSwDatiPevis = new StringBuilder();

                        // Months run from 1 to 12. ToString("00") pads each month to two digits,
                        // so the properties read are "...Uniemens01" through "...Uniemens12".
                        for (int iMese = 1; iMese < 13; iMese++) {
                            // The property is looked up by name through reflection. A null value,
                            // or a value that is not a bool, counts as false. A missing property
                            // makes GetProperty return null, and GetValue then throws
                            // NullReferenceException. Renaming one of these twelve properties
                            // breaks this loop at run time, not at compile time.
                            if (item.GetType().GetProperty("DatiPrevidenzialiswUniemens" + iMese.ToString("00"))
                                    .GetValue(item, null) as bool? ?? false)
                                bSwDatiPevis.Append("1");
                            else
                                bSwDatiPevis.Append("0");
                        }

                        // The string always has 12 characters, one for each month in order. For
                        // example, flags set only for January and March give "101000000000".
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 8, "CB12", bSwDatiPevis.ToString());
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 9, "VP", item.DatiPrevidCollaboratoriCompensi);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 10, "VP", item.DatiPrevidCollaboratoriContributiDovuti);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 11, "VP", item.DatiPrevidCollaboratoriContributiTratten);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 12, "VP", item.DatiPrevidCollaboratoriContributiVersati);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 13, "CB", item.DatiPrevidCollaboratoriswMesiTuttiEmens);

                        // A fresh builder is needed here. Otherwise the collaborator months would
                        // be appended after the first twelve flags, giving a 24-character value
                        // for field 14.
                        bSwDatiPevis = new StringBuilder();

                        for (int iMese = 1; iMese < 13; iMese++) {
                            // The same reflection pattern as above, using the prefix
                            // "DatiPrevidenzialiswMesiCollab". Null or a non-bool value counts as
                            // '0', and a missing property throws.
                            if (item.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + iMese.ToString("00"))
                                    .GetValue(item, null) as bool? ?? false)
                                bSwDatiPevis.Append("1");
                            else
                                bSwDatiPevis.Append("0");
                        }

                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 14, "CB12", bSwDatiPevis.ToString());

                        // Fields 15 to 32 are written in order, except that field 19 is named
                        // "A19". Codes, cash identifiers and paired taxable-amount and
                        // contribution values follow one another.
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 15, "CF", item.INPDAPCodiceFiscaleAmministrazione);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 16, "AN", item.INPDAPCodiceIdentificativo);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 17, "AN", item.INPDAPCodiceIdentificativoMEF);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 18, "NP", item.INPDAPCassaPensionistica);
                        // "A19" takes the place of 19 between fields 18 and 20. No "B19" is
                        // passed.
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, "A19", "NP", item.INPDAPCassaPrevidenziale);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 20, "NP", item.INPDAPCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 21, "NP", item.INPDAPCassaENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 22, "DA", item.INPDAPAnnoRiferimento);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 23, "VP", item.INPDAPImponibilePensionistico);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 24, "VP", item.INPDAPContributiPensionistici);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 25, "VP", item.INPDAPImponibiliiTFS);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 26, "VP", item.INPDAPContributiTFS);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 27, "VP", item.INPDAPImponibileTFR);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 28, "VP", item.INPDAPContributiTFR);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 29, "VP", item.INPDAPImponibileCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 30, "VP", item.INPDAPContributiCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 31, "VP", item.INPDAPImponibileENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 32, "VP", item.INPDAPContributiENPDEP);
                        // Fields 33 to 38 close the "DC" part. Fields 35 and 36 pass dates with
                        // the "D4" code, and field 38 passes a flag.
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 33, "AN", item.INAILQualifica);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 34, "N11", item.INAILPAT);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 35, "D4", item.INAILDataInizio);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 36, "D4", item.INAILDataIFine);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 37, "AN", item.INAILCodiceComune);
                        infofloppy("DC", azienda.CodiceFiscale, id, nRigo, 38, "CB", item.INAILPersonaleViaggiante);

                        // The first argument changes to "DD", and numbering restarts at 1. Some
                        // numbers are never passed: 6, 10, 15, 19, 24, 29, 35, 40, 46, 51, 57, 61,
                        // 66, 70, 75, 79, 84, 88, 93 and 97.
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 1, "N2", item.SaldoIrpefAPDichMese);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 2, "VP", item.SaldoIrpefAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 3, "VP", item.SaldoIrpefAPDichImpostaTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 4, "VP", item.SaldoIrpefAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 5, "VP", item.SaldoIrpefAPDichImportoEffetTrattenuto);
                        // Numbering goes from 5 to 7 here; field 6 is not passed for any row.
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 7, "VP", item.SaldoIrpefAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 8, "VP", item.SaldoIrpefAPConiugeImpostaTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 9, "VP", item.SaldoIrpefAPConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 11, "VP", item.PrimaRataAccIrpefDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 12, "VP", item.PrimaRataAccIrpefDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 13, "VP", item.PrimaRataAccIrpefDichImpRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 14, "VP", item.PrimaRataAccIrpefDichImpEffTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 16, "VP", item.PrimaRataAccIrpefConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 17, "VP", item.PrimaRataAccIrpefConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 18, "VP", item.PrimaRataAccIrpefConiugeImpRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 20, "VP", item.AddRegionaleAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 21, "VP", item.AddRegionaleAPDichImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 22, "VP", item.AddRegionaleAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 23, "VP", item.AddRegionaleAPDichImportoEffTrattenuto);
                        // A region code is passed with "N2" in the middle of the amounts. The
                        // spouse version is at field 30.
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 25, "N2", item.AddRegionaleAPDichCodiceRegione);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 26, "VP", item.AddRegionaleAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 27, "VP", item.AddRegionaleAPConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 28, "VP", item.AddRegionaleAPConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 30, "N2", item.AddRegionaleAPConiugeCodiceRegione);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 31, "VP", item.SaldoAddComunAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 32, "VP", item.SaldoAddComunAPDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 33, "VP", item.SaldoAddComunAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 34, "VP", item.SaldoAddComunAPDichImportoEffTratt);
                        // A municipality code is passed with "AN" at field 36, and its spouse
                        // version at 41. Fields 47 and 52 follow the same pattern for the advance
                        // payment.
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 36, "AN", item.SaldoAddComunAPDichCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 37, "VP", item.SaldoAddComunAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 38, "VP", item.SaldoAddComunAPConiugeImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 39, "VP", item.SaldoAddComunAPConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 41, "AN", item.SaldoAddComunAPConiugeCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 42, "VP", item.AccontoAddizComDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 43, "VP", item.AccontoAddizComDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 44, "VP", item.AccontoAddizComDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 45, "VP", item.AccontoAddizComDichImportoEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 47, "AN", item.AccontoAddizComDichCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 48, "VP", item.AccontoAddizComConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 49, "VP", item.AccontoAddizComConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 50, "VP", item.AccontoAddizComConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 52, "AN", item.AccontoAddizComConiugeCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 53, "VP", item.AccontoTassSepDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 54, "VP", item.AccontoTassSepDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 55, "VP", item.AccontoTassSepDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 56, "VP", item.AccontoTassSepDichImportoEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 58, "VP", item.AccontoTassSepConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 59, "VP", item.AccontoTassSepConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 60, "VP", item.AccontoTassSepConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 62, "VP", item.ImpSostPremiProdDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 63, "VP", item.ImpSostPremiProdDichImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 64, "VP", item.ImpSostPremiProdDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 65, "VP", item.ImpSostPremiProdDichImportoEffTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 67, "VP", item.ImpSostPremiProdConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 68, "VP", item.ImpSostPremiProdConiugeImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 69, "VP", item.ImpSostPremiProdConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 71, "VP", item.CedolareDichiaranteImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 72, "VP", item.CedolareDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 73, "VP", item.CedolareDichiaranteImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 74, "VP", item.CedolareDichiaranteEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 76, "VP", item.CedolareSeccaConiugeImpTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 77, "VP", item.CedolareSeccaConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 78, "VP", item.CedolareSeccaConiugeImpRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 80, "VP", item.PrimaRataCedolareDichiaranteImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 81, "VP", item.PrimaRataCedolareDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 82, "VP", item.PrimaRataCedolareDichiaranteImpRimb);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 83, "VP", item.PrimaRataCedolareDichiaranteEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 85, "VP", item.PrimaRataCedolareConiugeImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 86, "VP", item.PrimaRataCedolareConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 87, "VP", item.PrimaRataCedolareConiugeeImpRimb);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 89, "VP", item.ContribSolidDichiaranteImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 90, "VP", item.ContribSolidDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 91, "VP", item.ContribSolidDichiaranteImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 92, "VP", item.ContribSolidDichiaranteEffTratt);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 94, "VP", item.ContribSolidConiugeImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 95, "VP", item.ContribSolidConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 96, "VP", item.ContribSolidConiugeeImpRimb);
                        // Fields 98 to 101 pass text and flags, not amounts. The sequence
                        // continues from 102 with no further gaps up to 200.
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 98, "AN", item.AssistenzaFiscaleTipoConguaglio);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 99, "AN", item.AssistenzaFiscaleRettificativo);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 100, "CB", item.AssistenzaFiscaleswIntegrativo);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 101, "CB", item.AssistenzaFiscaleswMod730);
                        // Fields 102 to 120 alternate between the declarant and the spouse. Each
                        // group ends with a "CB" flag, at 107, 111, 116 and 120.
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 102, "N2", item.SecondaRataAccIrpefDichMese);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 103, "VP", item.SecondaRataAccIrpefDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 104, "VP", item.SecondaRataAccIrpefDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 105, "VP", item.SecondaRataAccIrpefIDichmportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 106, "VP", item.SecondaRataAccIrpefDichImportoEffTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 107, "CB", item.SecondaRataAccIrpefDichswMinAcc);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 108, "VP", item.SecondaRataAccIrpefConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 109, "VP", item.SecondaRataAccIrpefConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 110, "VP", item.SecondaRataAccIrpefIConiugeImportoRimb);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 111, "CB", item.SecondaRataAccIrpefConiugeswMinAcc);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 112, "VP", item.SecondaRataCedolareDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 113, "VP", item.SecondaRataCedolareDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 114, "VP", item.SecondaRataCedolareIDichmportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 115, "VP", item.SecondaRataCedolareDichImportoEffTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 116, "CB", item.SecondaRataCedolareDichswMinAcc);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 117, "VP", item.SecondaRataCedolareConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 118, "VP", item.SecondaRataCedolareConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 119, "VP", item.SecondaRataCedolareConiugeImportoRimb);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 120, "CB", item.SecondaRataCedolareConiugeswMinAcc);
                        // Fields 121 to 146 are adjustments. They open with a month at 121, and
                        // field 142 passes another month with "N2".
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 121, "N2", item.RettificheMese);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 122, "VP", item.RettificheImpTratSaldoIrpefAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 123, "VP", item.RettificheImpTratSaldoIrpefAPConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 124, "VP", item.RettificheImpTratPrimaRataAccIrpefDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 125, "VP", item.RettificheImpTratPrimaRataAccIrpefCon);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 126, "VP", item.RettificheImpTratAddRegionaleAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 127, "VP", item.RettificheImpTratAddRegionaleAPConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 128, "VP", item.RettificheImpTratSaldoAddComunAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 129, "VP", item.RettificheImpTratSaldoAddComunAPConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 130, "VP", item.RettificheImpTratAccontoAddComunDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 131, "VP", item.RettificheImpTratAccontoAddComunConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 132, "VP", item.RettificheImpTratAccontoTassSeparataDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 133, "VP", item.RettificheImpTratAccontoTassSeparataCon);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 134, "VP", item.RettificheImpTratImpostaSostDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 135, "VP", item.RettificheImpTratImpostaSostConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 136, "VP", item.RettificheCedolareSeccaDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 137, "VP", item.RettificheCedolareSeccaConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 138, "VP", item.RettifichePrimaRataCedolareDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 139, "VP", item.RettifichePrimaRataCedolareConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 140, "VP", item.RettificheContribSolidDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 141, "VP", item.RettificheContribSolidConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 142, "N2", item.RettificheSecRataAccIrpefMeseDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 143, "VP", item.RettificheSecRataAccIrpefImpTrattDich);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 144, "VP", item.RettificheSecRataAccIrpefImpTrattConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 145, "VP", item.RettificheSecondaRataCedolareDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 146, "VP", item.RettificheSecondaRataCedolareConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 147, "AN", item.AssistenzaFiscaleEsitoConguagli);
                        // Fields 148 to 195 are pairs of not-refunded and not-withheld amounts for
                        // the declarant and the spouse. Their order inside each pair varies, for
                        // example at 152–153 against 148–149.
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 148, "VP", item.SaldoIrpefAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 149, "VP", item.SaldoIrpefAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 150, "VP", item.SaldoIrpefAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 151, "VP", item.SaldoIrpefAPConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 152, "VP", item.PrimaRataAccIrpefDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 153, "VP", item.PrimaRataAccIrpefDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 154, "VP", item.PrimaRataAccIrpefConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 155, "VP", item.PrimaRataAccIrpefConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 156, "VP", item.AddRegionaleAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 157, "VP", item.AddRegionaleAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 158, "VP", item.AddRegionaleAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 159, "VP", item.AddRegionaleAPConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 160, "VP", item.AccontoAddComunDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 161, "VP", item.AccontoAddComunDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 162, "VP", item.AccontoAddComunConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 163, "VP", item.AccontoAddComunConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 164, "VP", item.SaldoAddComunAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 165, "VP", item.SaldoAddComunAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 166, "VP", item.SaldoAddComunAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 167, "VP", item.SaldoAddComunAPConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 168, "VP", item.SecondaRataAccIrpefDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 169, "VP", item.SecondaRataAccIrpefDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 170, "VP", item.SecondaRataAccIrpefConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 171, "VP", item.SecondaRataAccIrpefConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 172, "VP", item.AccontoTassSeparataDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 173, "VP", item.AccontoTassSeparataDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 174, "VP", item.AccontoTassSeparataConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 175, "VP", item.AccontoTassSeparataConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 176, "VP", item.ImpostaSostPremiDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 177, "VP", item.ImpostaSostPremiDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 178, "VP", item.ImpostaSostPremiConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 179, "VP", item.ImpostaSostPremiConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 180, "VP", item.CedolareSeccaDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 181, "VP", item.CedolareSeccaDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 182, "VP", item.CedolareSeccaConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 183, "VP", item.CedolareSeccaConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 184, "VP", item.PrimaRataCedolareDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 185, "VP", item.PrimaRataCedolareDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 186, "VP", item.PrimaRataCedolareConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 187, "VP", item.PrimaRataCedolareConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 188, "VP", item.SecondaRataCedolareDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 189, "VP", item.SecondaRataCedolareDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 190, "VP", item.SecondaRataCedolareConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 191, "VP", item.SecondaRataCedolareConiugeNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 192, "VP", item.ContribSolidDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 193, "VP", item.ContribSolidDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 194, "VP", item.ContribSolidConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 195, "VP", item.ContribSolidConiugeNonTrattenuto);
                        // The last fields, 196 to 200, pass a flag, a fiscal code, a number with
                        // "N5" and two dates with "D4".
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 196, "CB", item.AssistenzaPrestataDalSostituto);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 197, "CF", item.AssistenzaFiscaleCodiceFiscale);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 198, "N5", item.NumeroIscrizioneAlboCAAF);
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 199, "D4", item.DataRicezione730);
                        // Field 200 is the last call for this detail row. Control returns to the
                        // next detail row with a higher Rigo, or moves on to scrivirecord once the
                        // header has no rows left.
                        infofloppy("DD", azienda.CodiceFiscale, id, nRigo, 200, "D4", item.DataRicezione730Rettificativo);
                    }

                    // Exactly one record is written per header row, after all of bridator DA, DB, DC
                    // and DD fields, including all of bridator detail rows. Writing earlier would split
                    // a recipient across records.
                    scrivirecord(file770, recorddati);
                }
            }
        }
        #endregion
    }
}
