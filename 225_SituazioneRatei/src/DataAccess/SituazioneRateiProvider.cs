/*
 * Compares, for a payroll year and month, what employment relationships should have had withheld,
 * refunded or deducted with what their payslips recorded, reading relationships, annual data, 730
 * returns, instalment plans and payslip footers through Entity Framework Core. Periods are
 * year*100+month integers matched against cedolinitipi.MeseCompetenza, so January to May 2024 runs
 * from 202401 to 202405. SituazioneRatei hands per-relationship data to CaricaSituazione and
 * SommaValore to fill one wide row. ControlloRatei merges amounts per person and company across
 * all companies. GetRateiMese and CheckRateiMese list a month's instalments through
 * ControlloResiduoRateo, ControlloResiduoCedolino and AggiungiRateo; both checkers open their own
 * context per call.
 */
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using SituazioneRatei.Model;
using SituazioneRatei.VVModel;
using System;
using System.Linq;

namespace SituazioneRatei.DataAccess
{
    public partial class SituazioneRateiProvider
    {
        /// <summary>
        /// Public entry point that only delegates to the internal SituazioneRatei, so callers get
        /// the same rows in the same order.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<SituazioneRatei.Model.SituazioneRatei> GetSituazioneRatei(GestioneSituazioneRatei gestioneSituazioneRatei, SituazioneRateiVVM model)
        {
            return SituazioneRatei(gestioneSituazioneRatei, model);
        }

        /// <summary>
        /// One row per employment relationship of the company, in the print order chosen ("A"
        /// alphabetical, "P" hiring progressive): the 730 amounts and the previous-year surcharges
        /// expected for AnnoCorrente against those applied on its payslips from January to
        /// MeseCorrente, and its instalment plans not extinct (the first ten) against what its
        /// payslips deducted up to MeseCorrente. Relationships dismissed before the month are
        /// listed only with swAncheRapportiChiusi.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<Model.SituazioneRatei> SituazioneRatei(GestioneSituazioneRatei gestioneSituazioneRatei, SituazioneRateiVVM model)
        {
            // Filled in print order inside the loop below; it comes back empty when no
            // relationship of the company passes the filter.
            System.Collections.ObjectModel.ObservableCollection<Model.SituazioneRatei> list = new();
            // One context serves the whole build, including the footer query run for every
            // relationship in the loop, so all reads must finish before the using block disposes
            // it.
            using (LibreriaDBContext context = new())
            {
                // The timeout is in seconds, 300 here, and applies to every command issued through
                // this context, the per-relationship footer queries included.
                context.Database.SetCommandTimeout(300);
                // Lower bound of the year-to-date window: AnnoCorrente 2024 gives 202401, compared
                // with cedolinitipi.MeseCompetenza in the footer query.
                int mesecompetenzainizio = gestioneSituazioneRatei.AnnoCorrente * 100 + 1;
                // First day of the chosen month, used to drop relationships dismissed before it; a
                // MeseCorrente outside 1 to 12 makes this constructor throw
                // ArgumentOutOfRangeException before any query runs.
                DateTime datainizio = new(gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, 1);
                // Inclusive upper bound: 2024 and month 5 give 202405, so the window spans January
                // through May. It also caps the instalment sums in the query below, which have no
                // lower bound.
                int mesecompetenzafine = gestioneSituazioneRatei.AnnoCorrente * 100 + gestioneSituazioneRatei.MeseCorrente;
                bool anchechiusi = gestioneSituazioneRatei.swAncheRapportiChiusi;

                // Relationships of the selected company joined to their personal record. A
                // relationship dismissed on or after datainizio stays: with month 5, one dismissed
                // on 15 May is kept and one dismissed on 30 April is dropped unless anchechiusi is
                // set. ToList runs the whole projection as one query before the in-memory sort.
                var records = (from Trl in context.rapportilavoro
                               join Tana in context.anagrafica on Trl.IdAnagrafica equals Tana.Id
                               where Trl.IdAzienda == gestioneSituazioneRatei.Azienda!.Id &&
                (anchechiusi || Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainizio)
                               select new
                               {
                                   // DatiAnnuali and dati730 are null when no row exists for the
                                   // year. dati730 is looked up by person and company, so two
                                   // relationships of the same person in the same company share
                                   // one 730 row. Ratei keeps at most ten plans not in state "E",
                                   // lowest Id first. Operato sums every instalment on payslips up
                                   // to mesecompetenzafine from any year; the cast to decimal?
                                   // lets a plan with no instalments yield null instead of failing
                                   // on SQL's NULL sum.
                                   Rapporto = Trl,
                                   Tana.RagionprineVane,
                                   DatiAnnuali = Trl.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == gestioneSituazioneRatei.AnnoCorrente),
                                   dati730 = Tana.rapportilavoro730.FirstOrDefault(x => x.IdAzienda == Trl.IdAzienda && x.Anno == gestioneSituazioneRatei.AnnoCorrente),
                                   Ratei = Trl.rapportilavororatei.Where(x => x.Situazione != "E").OrderBy(x => x.Id).Take(10).Select(x => new { x.Descrizione, x.ImportoComplessivo, Operato = x.cedoliniratei.Where(z => z.cedolini.cedolinitipi.MeseCompetenza <= mesecompetenzafine).Sum(z => (decimal?)z.ImportoRata) }).ToList()
                               }).ToList();

                // Code "P" sorts by hiring progressive only. Any other code, or a null
                // OrdineStampa, sorts by name and then by progressive. The sort runs in memory on
                // the list already loaded.
                foreach (var record in gestioneSituazioneRatei.OrdineStampa?.Codice == "P" ? records.OrderBy(z => z.Rapporto.ProgressivoAssunzione) : records.OrderBy(z => z.RagionprineVane).ThenBy(z => z.Rapporto.ProgressivoAssunzione))
                {
                    // Publishes the relationship in progress on the view model as the progressive,
                    // a space and the name, so a bound view can show how far the build has gone.
                    model.Riga = record.Rapporto.ProgressivoAssunzione + " " + record.RagionprineVane;
                    // One query per relationship: payslips whose variant belongs to this
                    // relationship and whose competence month falls in the window, flattened into
                    // all of their footer rows, not just the first. CaricaSituazione then sums
                    // every one of those rows.
                    var piedi = context.cedolini.Where(TCedolini => TCedolini.rapportilavorovarianti.IdRapportoLavoro == record.Rapporto.Id && TCedolini.cedolinitipi.MeseCompetenza >= mesecompetenzainizio && TCedolini.cedolinitipi.MeseCompetenza <= mesecompetenzafine).SelectMany(TCedolini => TCedolini.cedolinipiede).ToList();
                    // The tuple renames ImportoComplessivo to Previsto, the element name the
                    // CaricaSituazione parameter declares; the ten-plan cap was already applied in
                    // the query.
                    list.Add(CaricaSituazione(record.Rapporto, record.RagionprineVane, record.DatiAnnuali, record.dati730, piedi, record.Ratei.Select(x => (x.Descrizione, x.ImportoComplessivo, x.Operato))));
                }
            }

            return list;
        }

        /// <summary>
        /// The AF items of a row: each is expected from the 730 field named beside it plus the
        /// spouse's one (the same name with "Coniuge"), and applied from the payslip-footer field
        /// of the item's own name plus the spouse's, as in ControlloRatei.
        /// </summary>
        static readonly string[,] Voci730 =
        {
            { "AFIrpef", "IrpefDaTrattenere" }, { "AFCreditoIrpef", "IrpefDaRimborsare" },
            { "AFIrpefRegionale", "AddizRegionaleDaTrattenere" }, { "AFCreditoIrpefRegionale", "AddizRegionaleDaRimborsare" },
            { "AFIrpefComunale", "AddizComunaleDaTrattenere" }, { "AFCreditoIrpefComunale", "AddizComunaleDaRimborsare" },
            { "AFIrpefAcconto1", "PrimaRataAcconto" }, { "AFIrpefAcconto2", "SecondaRataAcconto" },
            { "AFTassazioneSeparata", "AccontoTassazioneSeparata" }, { "AFAccontoIrpefComunale", "AccontoComunaleDaTrattenere" },
            { "AFImpostaSostitutiva", "ImpostaSostStraordinario" }, { "AFCedolareSecca", "CedolareSeccaDaTrattenere" },
            { "AFCreditoCedolareSecca", "CedolareSeccaDaRimborsare" }, { "AFCedolareSeccaAcconto1", "PrimoAccontoCedolareSecca" },
            { "AFCedolareSeccaAcconto2", "SecondoAccontoCedolareSecca" }, { "AFContributoSolidarieta", "ContributoSolidarieta" }
        };

        /// <summary>
        /// Builds the row of one relationship from its annual data, its 730 (either may be null),
        /// the footers of its payslips in the period and its instalment plans, of which the first
        /// ten fill Rateo01 to Rateo10. Matricola receives the hiring progressive number.
        /// </summary>
        internal static Model.SituazioneRatei CaricaSituazione(rapportilavoro rapporto, string nome, rapportilavorodatiannuali datiAnnuali, rapportilavoro730 dati730, System.Collections.Generic.IEnumerable<cedolinipiede> piedi, System.Collections.Generic.IEnumerable<(string Descrizione, decimal Previsto, decimal? Operato)> ratei)
        {
            // Fields not set below keep their initial values, so for a relationship with no 730
            // row the Previsto side of the AF items stays as constructed.
            Model.SituazioneRatei item = new();
            item.IdRapportoLavoro = rapporto.Id;
            item.Nome = nome;
            item.Matricola = rapporto.ProgressivoAssunzione;
            item.DataAssunzione = rapporto.DataAssunzione;
            item.DataLicenziamento = rapporto.DataLicenziamento;
            // Expected surcharges are copied, not summed, and are null when the relationship has
            // no annual row for the year.
            item.AddizionaleRegionalePrevisto = datiAnnuali?.AddizionaleRegionaleAnnoPrecedente;
            item.AddizionaleComunalePrevisto = datiAnnuali?.AddizionaleComunaleAnnoPrecedente;
            // The operated surcharges accumulate, through AggiungiValore, the previous-year
            // regional and municipal tax of every footer row passed in.
            foreach (cedolinipiede piede in piedi)
            {
                item.AddizionaleRegionaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(item.AddizionaleRegionaleOperato, piede.ImpostaRegionaleAnnoPrecedente);
                item.AddizionaleComunaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(item.AddizionaleComunaleOperato, piede.ImpostaComunaleAnnoPrecedente);
            }

            // GetLength(0) is the number of pairs, sixteen. Each pass fills one AF item's Previsto
            // and Operato through reflection, so the row type must expose properties named item +
            // "Previsto" and item + "Operato" for every pair, and renaming one fails only at run
            // time.
            for (int i = 0; i < Voci730.GetLength(0); i++)
            {
                string voce = Voci730[i, 0];
                // Without a 730 the expected side is skipped, but the operated side below still
                // sums payslip amounts, so a deduction can appear with nothing expected.
                if (dati730 != null)
                {
                    // For the pair AFIrpef/IrpefDaTrattenere this adds dati730.IrpefDaTrattenere
                    // and then IrpefDaTrattenereConiuge into AFIrpefPrevisto. The second call
                    // needs the 730 type to carry a Coniuge twin of every listed field.
                    SommaValore(item, voce + "Previsto", dati730, Voci730[i, 1]);
                    SommaValore(item, voce + "Previsto", dati730, Voci730[i, 1] + "Coniuge");
                }
                foreach (cedolinipiede piede in piedi)
                {
                    // Footers carry fields named after the item itself, so AFIrpefOperato gathers
                    // piede.AFIrpef and piede.AFIrpefConiuge from every footer row; piedi is
                    // enumerated once per pair, sixteen times in all.
                    SommaValore(item, voce + "Operato", piede, voce);
                    SommaValore(item, voce + "Operato", piede, voce + "Coniuge");
                }
            }

            // numero runs from 1 to at most 10, producing the slot names Rateo01 to Rateo10;
            // Take(10) keeps it from forming a name for which GetProperty would return null and
            // the call below would throw.
            int numero = 1;
            foreach (var rateo in ratei.Take(10))
            {
                // The "00" format pads to two digits, so the third plan lands in the Rateo03
                // properties.
                string slot = "Rateo" + numero.ToString("00");
                typeof(Model.SituazioneRatei).GetProperty(slot + "Descrizione")!.SetValue(item, rateo.Descrizione);
                typeof(Model.SituazioneRatei).GetProperty(slot + "Previsto")!.SetValue(item, (decimal?)rateo.Previsto);
                // Operato stays null for a plan with no instalment deducted up to the month, which
                // the query's nullable sum produces.
                typeof(Model.SituazioneRatei).GetProperty(slot + "Operato")!.SetValue(item, rateo.Operato);
                numero++;
            }

            // The row is complete here; the caller adds it to the list in print order.
            return item;
        }

        /// <summary>
        /// Adds the field nomeorigine of origine (an int? or decimal? amount; null adds nothing) to
        /// the property nome of the row.
        /// </summary>
        static void SommaValore(Model.SituazioneRatei item, string nome, object origine, string nomeorigine)
        {
            // The source may be a 730 or a footer entity; its property is found by name at run
            // time, so a misspelt or renamed field throws NullReferenceException instead of
            // failing to compile.
            object valore = origine.GetType().GetProperty(nomeorigine)!.GetValue(origine, null);
            System.Reflection.PropertyInfo proprieta = typeof(Model.SituazioneRatei).GetProperty(nome)!;
            // The current target value is unboxed as decimal?, so every target property must be
            // decimal?. The source goes through Convert.ToDecimal, which accepts a boxed int or
            // decimal: a target of 100.00 and an int source of 50 are combined by AggiungiValore
            // into the new value.
            proprieta.SetValue(item, Libreria.FunzioniNumeriche.AggiungiValore((decimal?)proprieta.GetValue(item, null), valore == null ? null : Convert.ToDecimal(valore)));
        }

        /// <summary>
        /// Builds one row per person and company for the year, across all companies, in three
        /// passes: expected 730 amounts, then dates and expected surcharges from annual data, then
        /// operated amounts from payslips of January through MeseCorrente. With
        /// esclusionecompletati only rows with some non-zero Residuo are returned. Rows are found
        /// again by IdAnagrafica and IdAzienda, so repeated source rows merge instead of
        /// duplicating.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<ControlloRatei> ControlloRatei(GestioneSituazioneRatei gestioneSituazioneRatei, SituazioneRateiVVM model, bool esclusionecompletati)
        {
            System.Collections.ObjectModel.ObservableCollection<ControlloRatei> list = new();
            using (LibreriaDBContext context = new())
            {
                // Same 300-second command timeout as SituazioneRatei; the per-row payslip queries
                // of the third pass run under it.
                context.Database.SetCommandTimeout(300);

                // Window bounds as in SituazioneRatei: 2024 and month 5 give 202401 to 202405 for
                // the payslip query of the third pass.
                int mesecompetenzainizio = gestioneSituazioneRatei.AnnoCorrente * 100 + 1;
                DateTime datainizio = new(gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, 1);
                int mesecompetenzafine = gestioneSituazioneRatei.AnnoCorrente * 100 + gestioneSituazioneRatei.MeseCorrente;
                // Every 730 row of AnnoCorrente with no company filter, carrying its company code
                // and person, loaded in one query before the loop.
                var records730 = context.rapportilavoro730.Where(Tass => Tass.Anno == gestioneSituazioneRatei.AnnoCorrente).Select(Tass => new { codiceazienda = Tass.aziende.Codice, Tass.anagrafica, dati730 = Tass }).ToList();
                foreach (var record in records730)
                {
                    if (record.dati730 != null)
                    {
                        // Rows are keyed by person and company; scanning the list merges several
                        // 730 rows of the same pair into one row instead of adding a duplicate.
                        var itemrecord = list.FirstOrDefault(z => z.IdAnagrafica == record.anagrafica.Id && z.IdAzienda == record.dati730.IdAzienda);
                        if (itemrecord == null)
                        {
                            // A row created here has no dates yet; it gets them only from annual
                            // data or payslips of the same pair in the passes that follow.
                            itemrecord = new ControlloRatei();
                            itemrecord.IdAnagrafica = record.anagrafica.Id;
                            itemrecord.IdAzienda = record.dati730.IdAzienda;
                            itemrecord.CodiceAzienda = record.codiceazienda;
                            itemrecord.Nome = record.anagrafica.RagionprineVane;
                            list.Add(itemrecord);
                        }

                        // Each expected item is the own amount plus the spouse's, accumulated over
                        // every 730 row of the pair: IrpefDaTrattenere 120 and
                        // IrpefDaTrattenereConiuge 30 give AFIrpefPrevisto 150. The field pairings
                        // match the Voci730 table used by CaricaSituazione.
                        itemrecord.AFIrpefPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefPrevisto, record.dati730.IrpefDaTrattenere);
                        itemrecord.AFIrpefPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefPrevisto, record.dati730.IrpefDaTrattenereConiuge);
                        itemrecord.AFCreditoIrpefPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCreditoIrpefPrevisto, record.dati730.IrpefDaRimborsare);
                        itemrecord.AFCreditoIrpefPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCreditoIrpefPrevisto, record.dati730.IrpefDaRimborsareConiuge);
                        itemrecord.AFIrpefRegionalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefRegionalePrevisto, record.dati730.AddizRegionaleDaTrattenere);
                        itemrecord.AFIrpefRegionalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefRegionalePrevisto, record.dati730.AddizRegionaleDaTrattenereConiuge);
                        itemrecord.AFCreditoIrpefRegionalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCreditoIrpefRegionalePrevisto, record.dati730.AddizRegionaleDaRimborsare);
                        itemrecord.AFCreditoIrpefRegionalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCreditoIrpefRegionalePrevisto, record.dati730.AddizRegionaleDaRimborsareConiuge);
                        itemrecord.AFIrpefComunalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefComunalePrevisto, record.dati730.AddizComunaleDaTrattenere);
                        itemrecord.AFIrpefComunalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefComunalePrevisto, record.dati730.AddizComunaleDaTrattenereConiuge);
                        itemrecord.AFCreditoIrpefComunalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCreditoIrpefComunalePrevisto, record.dati730.AddizComunaleDaRimborsare);
                        itemrecord.AFCreditoIrpefComunalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCreditoIrpefComunalePrevisto, record.dati730.AddizComunaleDaRimborsareConiuge);
                        itemrecord.AFIrpefAcconto1Previsto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefAcconto1Previsto, record.dati730.PrimaRataAcconto);
                        itemrecord.AFIrpefAcconto1Previsto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefAcconto1Previsto, record.dati730.PrimaRataAccontoConiuge);
                        itemrecord.AFIrpefAcconto2Previsto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefAcconto2Previsto, record.dati730.SecondaRataAcconto);
                        itemrecord.AFIrpefAcconto2Previsto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFIrpefAcconto2Previsto, record.dati730.SecondaRataAccontoConiuge);
                        itemrecord.AFTassazioneSeparataPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFTassazioneSeparataPrevisto, record.dati730.AccontoTassazioneSeparata);
                        itemrecord.AFTassazioneSeparataPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFTassazioneSeparataPrevisto, record.dati730.AccontoTassazioneSeparataConiuge);
                        itemrecord.AFAccontoIrpefComunalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFAccontoIrpefComunalePrevisto, record.dati730.AccontoComunaleDaTrattenere);
                        itemrecord.AFAccontoIrpefComunalePrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFAccontoIrpefComunalePrevisto, record.dati730.AccontoComunaleDaTrattenereConiuge);
                        itemrecord.AFImpostaSostitutivaPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFImpostaSostitutivaPrevisto, record.dati730.ImpostaSostStraordinario);
                        itemrecord.AFImpostaSostitutivaPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFImpostaSostitutivaPrevisto, record.dati730.ImpostaSostStraordinarioConiuge);
                        itemrecord.AFCedolareSeccaPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCedolareSeccaPrevisto, record.dati730.CedolareSeccaDaTrattenere);
                        itemrecord.AFCedolareSeccaPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCedolareSeccaPrevisto, record.dati730.CedolareSeccaDaTrattenereConiuge);
                        itemrecord.AFCreditoCedolareSeccaPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCreditoCedolareSeccaPrevisto, record.dati730.CedolareSeccaDaRimborsare);
                        itemrecord.AFCreditoCedolareSeccaPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCreditoCedolareSeccaPrevisto, record.dati730.CedolareSeccaDaRimborsareConiuge);
                        itemrecord.AFCedolareSeccaAcconto1Previsto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCedolareSeccaAcconto1Previsto, record.dati730.PrimoAccontoCedolareSecca);
                        itemrecord.AFCedolareSeccaAcconto1Previsto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCedolareSeccaAcconto1Previsto, record.dati730.PrimoAccontoCedolareSeccaConiuge);
                        itemrecord.AFCedolareSeccaAcconto2Previsto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCedolareSeccaAcconto2Previsto, record.dati730.SecondoAccontoCedolareSecca);
                        itemrecord.AFCedolareSeccaAcconto2Previsto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFCedolareSeccaAcconto2Previsto, record.dati730.SecondoAccontoCedolareSeccaConiuge);
                        itemrecord.AFContributoSolidarietaPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFContributoSolidarietaPrevisto, record.dati730.ContributoSolidarieta);
                        itemrecord.AFContributoSolidarietaPrevisto = Libreria.FunzioniNumeriche.AggiungiValore(itemrecord.AFContributoSolidarietaPrevisto, record.dati730.ContributoSolidarietaConiuge);
                    }
                }

                // Annual data of the year across every company, together with the relationship,
                // its company code and person; a pair found here but not among the 730 rows gets a
                // fresh row with no expected 730 amounts.
                var records = context.rapportilavorodatiannuali.Where(Trlda => Trlda.Anno == gestioneSituazioneRatei.AnnoCorrente).Select(Trlda => new { codiceazienda = Trlda.rapportilavoro.aziende.Codice, Trlda.rapportilavoro.anagrafica, rapporto = Trlda.rapportilavoro, datiannuali = Trlda }).ToList();
                foreach (var itemrl in records)
                {
                    var itemrecord = list.FirstOrDefault(z => z.IdAnagrafica == itemrl.anagrafica.Id && z.IdAzienda == itemrl.rapporto.IdAzienda);
                    if (itemrecord == null)
                    {
                        itemrecord = new ControlloRatei();
                        itemrecord.IdAnagrafica = itemrl.anagrafica.Id;
                        itemrecord.IdAzienda = itemrl.rapporto.IdAzienda;
                        itemrecord.CodiceAzienda = itemrl.codiceazienda;
                        itemrecord.Nome = itemrl.anagrafica.RagionprineVane;
                        list.Add(itemrecord);
                    }

                    // Keeps the earliest hiring date among the relationships of the pair:
                    // 2019-03-01 and 2021-09-01 leave 2019-03-01, whichever is read first.
                    if (itemrecord.DataAssunzione == null || itemrl.rapporto.DataAssunzione < itemrecord.DataAssunzione)
                        itemrecord.DataAssunzione = itemrl.rapporto.DataAssunzione;
                    // Keeps the latest non-null dismissal date; a relationship without a dismissal
                    // date leaves an existing one in place.
                    if (itemrl.rapporto.DataLicenziamento != null && (itemrl.rapporto.DataLicenziamento > itemrecord.DataLicenziamento || itemrecord.DataLicenziamento == null))
                        itemrecord.DataLicenziamento = itemrl.rapporto.DataLicenziamento;

                    if (itemrl.datiannuali != null)
                    {
                        // Assignments, not sums: with several annual rows for the same pair the
                        // one read last decides, and the query sets no order.
                        itemrecord.AddizionaleRegionalePrevisto = itemrl.datiannuali.AddizionaleRegionaleAnnoPrecedente;
                        itemrecord.AddizionaleComunalePrevisto = itemrl.datiannuali.AddizionaleComunaleAnnoPrecedente;
                    }
                }

                // Third pass, one payslip query per row built so far.
                foreach (var recordsf in list)
                {
                    // Payslips of any relationship of the person, with competence from January to
                    // MeseCorrente. Piede takes only the first footer row of each payslip, whereas
                    // SituazioneRatei sums all footer rows.
                    var records730Cedolini = context.cedolini.Where(TCedolini => TCedolini.rapportilavorovarianti.rapportilavoro.IdAnagrafica == recordsf.IdAnagrafica).Where(TCedolini => TCedolini.cedolinitipi.MeseCompetenza >= mesecompetenzainizio && TCedolini.cedolinitipi.MeseCompetenza <= mesecompetenzafine).Select(TCedolini => new { Cedolino = TCedolini, DataAssunzione = TCedolini.rapportilavorovarianti.rapportilavoro.DataAssunzione, DataLicenziamento = TCedolini.rapportilavorovarianti.rapportilavoro.DataLicenziamento, Piede = TCedolini.cedolinipiede.FirstOrDefault(), TCedolini.cedolinitipi.MeseCompetenza }).ToList();
                    if (records730Cedolini != null)
                    {
                        // Processing by competence month sets the order in which payslips of
                        // different relationships can replace the row's dates.
                        foreach (var record in records730Cedolini.OrderBy(z => z.MeseCompetenza))
                        {
                            // When a payslip belongs to a relationship hired later than the row's
                            // date, both dates switch to that relationship. A row whose
                            // DataAssunzione is still null never switches, because a lifted
                            // comparison with null is false.
                            if (record.DataAssunzione > recordsf.DataAssunzione)
                            {
                                recordsf.DataAssunzione = record.DataAssunzione;
                                recordsf.DataLicenziamento = record.DataLicenziamento;
                            }

                            // Operated sums mirror the expected ones: the own and spouse footer
                            // fields of every payslip in the window, so AFIrpef 50 in each of
                            // three months gives AFIrpefOperato 150.
                            recordsf.AddizionaleRegionaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AddizionaleRegionaleOperato, record.Piede.ImpostaRegionaleAnnoPrecedente);
                            recordsf.AddizionaleComunaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AddizionaleComunaleOperato, record.Piede.ImpostaComunaleAnnoPrecedente);
                            recordsf.AFIrpefOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefOperato, record.Piede.AFIrpef);
                            recordsf.AFIrpefOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefOperato, record.Piede.AFIrpefConiuge);
                            recordsf.AFCreditoIrpefOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCreditoIrpefOperato, record.Piede.AFCreditoIrpef);
                            recordsf.AFCreditoIrpefOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCreditoIrpefOperato, record.Piede.AFCreditoIrpefConiuge);
                            recordsf.AFIrpefRegionaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefRegionaleOperato, record.Piede.AFIrpefRegionale);
                            recordsf.AFIrpefRegionaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefRegionaleOperato, record.Piede.AFIrpefRegionaleConiuge);
                            recordsf.AFCreditoIrpefRegionaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCreditoIrpefRegionaleOperato, record.Piede.AFCreditoIrpefRegionale);
                            recordsf.AFCreditoIrpefRegionaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCreditoIrpefRegionaleOperato, record.Piede.AFCreditoIrpefRegionaleConiuge);
                            recordsf.AFIrpefComunaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefComunaleOperato, record.Piede.AFIrpefComunale);
                            recordsf.AFIrpefComunaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefComunaleOperato, record.Piede.AFIrpefComunaleConiuge);
                            recordsf.AFCreditoIrpefComunaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCreditoIrpefComunaleOperato, record.Piede.AFCreditoIrpefComunale);
                            recordsf.AFCreditoIrpefComunaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCreditoIrpefComunaleOperato, record.Piede.AFCreditoIrpefComunaleConiuge);
                            recordsf.AFIrpefAcconto1Operato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefAcconto1Operato, record.Piede.AFIrpefAcconto1);
                            recordsf.AFIrpefAcconto1Operato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefAcconto1Operato, record.Piede.AFIrpefAcconto1Coniuge);
                            recordsf.AFIrpefAcconto2Operato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefAcconto2Operato, record.Piede.AFIrpefAcconto2);
                            recordsf.AFIrpefAcconto2Operato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFIrpefAcconto2Operato, record.Piede.AFIrpefAcconto2Coniuge);
                            recordsf.AFTassazioneSeparataOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFTassazioneSeparataOperato, record.Piede.AFTassazioneSeparata);
                            recordsf.AFTassazioneSeparataOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFTassazioneSeparataOperato, record.Piede.AFTassazioneSeparataConiuge);
                            recordsf.AFAccontoIrpefComunaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFAccontoIrpefComunaleOperato, record.Piede.AFAccontoIrpefComunale);
                            recordsf.AFAccontoIrpefComunaleOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFAccontoIrpefComunaleOperato, record.Piede.AFAccontoIrpefComunaleConiuge);
                            recordsf.AFImpostaSostitutivaOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFImpostaSostitutivaOperato, record.Piede.AFImpostaSostitutiva);
                            recordsf.AFImpostaSostitutivaOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFImpostaSostitutivaOperato, record.Piede.AFImpostaSostitutivaConiuge);
                            recordsf.AFCedolareSeccaOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCedolareSeccaOperato, record.Piede.AFCedolareSecca);
                            recordsf.AFCedolareSeccaOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCedolareSeccaOperato, record.Piede.AFCedolareSeccaConiuge);
                            recordsf.AFCreditoCedolareSeccaOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCreditoCedolareSeccaOperato, record.Piede.AFCreditoCedolareSecca);
                            recordsf.AFCreditoCedolareSeccaOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCreditoCedolareSeccaOperato, record.Piede.AFCreditoCedolareSeccaConiuge);
                            recordsf.AFCedolareSeccaAcconto1Operato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCedolareSeccaAcconto1Operato, record.Piede.AFCedolareSeccaAcconto1);
                            recordsf.AFCedolareSeccaAcconto1Operato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCedolareSeccaAcconto1Operato, record.Piede.AFCedolareSeccaAcconto1Coniuge);
                            recordsf.AFCedolareSeccaAcconto2Operato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCedolareSeccaAcconto2Operato, record.Piede.AFCedolareSeccaAcconto2);
                            recordsf.AFCedolareSeccaAcconto2Operato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFCedolareSeccaAcconto2Operato, record.Piede.AFCedolareSeccaAcconto2Coniuge);
                            recordsf.AFContributoSolidarietaOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFContributoSolidarietaOperato, record.Piede.AFContributoSolidarieta);
                            recordsf.AFContributoSolidarietaOperato = Libreria.FunzioniNumeriche.AggiungiValore(recordsf.AFContributoSolidarietaOperato, record.Piede.AFContributoSolidarietaConiuge);
                        }
                    }
                }
            }

            // Both branches return a new collection sorted by Nome; OrderBy is stable, so rows
            // with equal names keep the order in which they were built.
            System.Collections.ObjectModel.ObservableCollection<ControlloRatei> retvalue = new();
            if (!esclusionecompletati)
                retvalue = new(list.OrderBy(x => x.Nome));
            else
            {
                // A row survives when at least one of its eighteen Residuo values is neither null
                // nor zero as judged by IsNullOrZero; a row whose every Residuo is null or zero is
                // left out.
                foreach (var records in list)
                {
                    bool inserisci = false;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AddizionaleRegionaleResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AddizionaleComunaleResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFIrpefResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFCreditoIrpefResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFIrpefRegionaleResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFCreditoIrpefRegionaleResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFIrpefComunaleResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFCreditoIrpefComunaleResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFIrpefAcconto1Residuo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFIrpefAcconto2Residuo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFTassazioneSeparataResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFAccontoIrpefComunaleResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFImpostaSostitutivaResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFCedolareSeccaResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFCreditoCedolareSeccaResiduo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFCedolareSeccaAcconto1Residuo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFCedolareSeccaAcconto2Residuo)) inserisci = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(records.AFContributoSolidarietaResiduo)) inserisci = true;
                    if (inserisci)
                        retvalue.Add(records);
                }
                // Sorting after filtering keeps the reduced list in name order as well.
                retvalue = new(retvalue.OrderBy(x => x.Nome));
            }
            return retvalue;
        }

        /// <summary>
        /// Lists what falls due in the month for the company's open relationships: a row per active
        /// plan with residue, then rows labelled "Assistenza fiscale" for the annual surcharges and
        /// for 730 items still open. Relationships dismissed before the month are always excluded
        /// here, with no option to include them.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<RateiMese> GetRateiMese(GestioneSituazioneRatei gestioneSituazioneRatei, SituazioneRateiVVM model)
        {
            System.Collections.ObjectModel.ObservableCollection<RateiMese> list = new();
            using (LibreriaDBContext context = new())
            {
                int mesecompetenzainizio = gestioneSituazioneRatei.AnnoCorrente * 100 + 1;
                DateTime datainizio = new(gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, 1);
                int mesecompetenzafine = gestioneSituazioneRatei.AnnoCorrente * 100 + gestioneSituazioneRatei.MeseCorrente;

                // Same relationship selection as SituazioneRatei without the closed option; all
                // plans are loaded, and the ordering by name then progressive runs in memory after
                // ToList.
                var records = (from Trl in context.rapportilavoro
                               join Tana in context.anagrafica on Trl.IdAnagrafica equals Tana.Id
                               where Trl.IdAzienda == gestioneSituazioneRatei.Azienda!.Id &&
                (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainizio)
                               select new
                               {
                                   Trl.Id,
                                   Trl.ProgressivoAssunzione,
                                   Trl.DataAssunzione,
                                   Tana.RagionprineVane,
                                   Trl.DataLicenziamento,
                                   DatiAnnuali = Trl.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == gestioneSituazioneRatei.AnnoCorrente),
                                   dati730 = Tana.rapportilavoro730.FirstOrDefault(x => x.IdAzienda == Trl.IdAzienda && x.Anno == gestioneSituazioneRatei.AnnoCorrente),
                                   Ratei = Trl.rapportilavororatei.ToList()
                               }).ToList()
                               .OrderBy(z => z.RagionprineVane).ThenBy(z => z.ProgressivoAssunzione);

                foreach (var record in records)
                {
                    decimal rateomese = 0;
                    // Progress shown on the view model, in the same form as SituazioneRatei.
                    model.Riga = record.ProgressivoAssunzione + " " + record.RagionprineVane;
                    string Tipo = string.Empty;
                    
                    // Plans are filtered in memory: only state "A" goes on, and for those
                    // ControlloResiduoRateo opens one more context per plan.
                    foreach (var item in record.Ratei)
                    {
                        // A plan is listed when its total exceeds what payslips before the month
                        // deducted and its start has been reached; the && order means the helper
                        // runs only for state "A".
                        if (item.Situazione == "A" && ControlloResiduoRateo(item.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, out rateomese))
                        {
                            // Maps the plan's one-letter type code to the label written on the
                            // row.
                            switch (item.Tipo)
                            {
                                case "T":
                                    Tipo = "Trattenuta Conto Terzi";
                                    break;
                                case "A":
                                    Tipo = "Prestito Aziendale";
                                    break;
                                case "C":
                                    Tipo = "Competenza";
                                    break;
                                case "R":
                                    Tipo = "Recupero mese precedente";
                                    break;
                                case "N":
                                    Tipo = "Recupero ANF";
                                    break;
                                case "F":
                                    Tipo = "Arretrati ANF";
                                    break;
                                case "E":
                                    Tipo = "Netto mese precedente";
                                    break;
                                case "D":
                                    Tipo = "Conguaglio debito";
                                    break;
                                case "B":
                                    Tipo = "Conguaglio credito";
                                    break;
                                case "M":
                                    Tipo = "Assegno mantenimento coniuge";
                                    break;
                                case "I":
                                    Tipo = "Assegno mantenimento figli";
                                    break;
                            }

                            // The row carries the plan Id and its ImportoRata, the scheduled
                            // instalment, not what the month's payslips actually deducted.
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, item.Id, Tipo, item.Descrizione!, item.ImportoRata);
                        }
                    }

                    // From here every row uses this label and IdRateo 0, which sets
                    // fiscal-assistance rows apart from plan rows.
                    Tipo = "Assistenza fiscale";
                    if (record.DatiAnnuali != null)
                    {
                        // Annual surcharges are listed only up to November and only when
                        // LicenzaUso differs from the literal tested; they are not checked against
                        // payslips, so they appear every month in that range.
                        if (gestioneSituazioneRatei.MeseCorrente <= 11 && Libreria.InfoGlobali.LicenzaUso != "884")
                        {
                            // Instalment = previous-year regional surcharge / its instalment
                            // count, rounded to two decimals with Math.Round's default to-even
                            // rule: 100.00 over 3 gives 33.33. The count must be non-null and
                            // non-zero whenever the amount is set: null throws
                            // InvalidOperationException and zero throws DivideByZeroException.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.DatiAnnuali.AddizionaleRegionaleAnnoPrecedente))
                                AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizionaleRegionaleAnnoPrecedente", Math.Round(record.DatiAnnuali.AddizionaleRegionaleAnnoPrecedente!.Value / record.DatiAnnuali.RateAddizionaleRegionaleAnnoPrecedente!.Value, 2));

                            // Same rule for the municipal previous-year surcharge, divided by its
                            // own instalment count.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.DatiAnnuali.AddizionaleComunaleAnnoPrecedente))
                                AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizionaleComunaleAnnoPrecedente", Math.Round(record.DatiAnnuali.AddizionaleComunaleAnnoPrecedente!.Value / record.DatiAnnuali.RateAddizionaleComunaleAnnoPrecedente!.Value, 2));

                            // The municipal surcharge advance has bridator own instalment count,
                            // separate from the previous-year balance.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.DatiAnnuali.AccontoAddizionaleComunale))
                                AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AccontoAddizionaleComunale", Math.Round(record.DatiAnnuali.AccontoAddizionaleComunale!.Value / record.DatiAnnuali.RateAccontoAddizionaleComunale!.Value, 2));
                        }
                    }

                    // && binds tighter than ||, so 730 items are listed from July, or from
                    // MeseIniziale when that is set and reached: MeseIniziale 6 lists them in
                    // June, while with MeseIniziale empty May lists nothing.
                    if (record.dati730 != null && (gestioneSituazioneRatei.MeseCorrente >= 7 || !Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.MeseIniziale) && gestioneSituazioneRatei.MeseCorrente >= record.dati730.MeseIniziale))
                    {
                        // Debit items are divided by numeroRate, which falls back to 1 when
                        // NumeroRate is null or zero, so the divisions below never meet a zero
                        // divisor.
                        int numeroRate = 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.NumeroRate))
                            numeroRate = record.dati730.NumeroRate!.Value;
                        // An item is listed only when non-zero and ControlloResiduoCedolino finds
                        // that the footer field of the same item (AFIrpef here), summed from
                        // January to the month before, leaves a positive residue: 300 with 200
                        // withheld qualifies. The row shows the whole amount split, 300 / 3 =
                        // 100.00 for three instalments; spouse items check the Coniuge fields.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.IrpefDaTrattenere) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpef", record.dati730.IrpefDaTrattenere, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "IrpefDaTrattenere", Math.Round((decimal)record.dati730.IrpefDaTrattenere / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.IrpefDaTrattenereConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefConiuge", record.dati730.IrpefDaTrattenereConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "IrpefDaTrattenereConiuge", Math.Round((decimal)record.dati730.IrpefDaTrattenereConiuge / numeroRate, 2));
                        // Refunds are not split: the whole credit is listed with its sign flipped,
                        // so 250 becomes -250.00.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.IrpefDaRimborsare) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCreditoIrpef", record.dati730.IrpefDaRimborsare, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "IrpefDaRimborsare", Math.Round((decimal)record.dati730.IrpefDaRimborsare * -1, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.IrpefDaRimborsareConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCreditoIrpefConiuge", record.dati730.IrpefDaRimborsareConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "IrpefDaRimborsareConiuge", Math.Round((decimal)record.dati730.IrpefDaRimborsareConiuge * -1, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AddizRegionaleDaTrattenere) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefRegionale", record.dati730.AddizRegionaleDaTrattenere, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizRegionaleDaTrattenere", Math.Round((decimal)record.dati730.AddizRegionaleDaTrattenere / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AddizRegionaleDaTrattenereConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefRegionaleConiuge", record.dati730.AddizRegionaleDaTrattenereConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizRegionaleDaTrattenereConiuge", Math.Round((decimal)record.dati730.AddizRegionaleDaTrattenereConiuge / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AddizRegionaleDaRimborsare) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCreditoIrpefRegionale", record.dati730.AddizRegionaleDaRimborsare, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizRegionaleDaRimborsare", Math.Round((decimal)record.dati730.AddizRegionaleDaRimborsare * -1, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AddizRegionaleDaRimborsareConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCreditoIrpefRegionaleConiuge", record.dati730.AddizRegionaleDaRimborsareConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizRegionaleDaRimborsareConiuge", Math.Round((decimal)record.dati730.AddizRegionaleDaRimborsareConiuge * -1, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AddizComunaleDaTrattenere) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefComunale", record.dati730.AddizComunaleDaTrattenere, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizComunaleDaTrattenere", Math.Round((decimal)record.dati730.AddizComunaleDaTrattenere / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AddizComunaleDaTrattenereConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefComunaleConiuge", record.dati730.AddizComunaleDaTrattenereConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizComunaleDaTrattenereConiuge", Math.Round((decimal)record.dati730.AddizComunaleDaTrattenereConiuge / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AddizComunaleDaRimborsare) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCreditoIrpefComunale", record.dati730.AddizComunaleDaRimborsare, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizComunaleDaRimborsare", Math.Round((decimal)record.dati730.AddizComunaleDaRimborsare * -1, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AddizComunaleDaRimborsareConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCreditoIrpefComunaleConiuge", record.dati730.AddizComunaleDaRimborsareConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AddizComunaleDaRimborsareConiuge", Math.Round((decimal)record.dati730.AddizComunaleDaRimborsareConiuge * -1, 2));
                        // The first advance follows the debit rule and is split over numeroRate
                        // like the balances.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.PrimaRataAcconto) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefAcconto1", record.dati730.PrimaRataAcconto, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "PrimaRataAcconto", Math.Round((decimal)record.dati730.PrimaRataAcconto / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.PrimaRataAccontoConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefAcconto1Coniuge", record.dati730.PrimaRataAccontoConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "PrimaRataAccontoConiuge", Math.Round((decimal)record.dati730.PrimaRataAccontoConiuge / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AccontoTassazioneSeparata) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFTassazioneSeparata", record.dati730.AccontoTassazioneSeparata, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AccontoTassazioneSeparata", Math.Round((decimal)record.dati730.AccontoTassazioneSeparata / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AccontoTassazioneSeparataConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFTassazioneSeparataConiuge", record.dati730.AccontoTassazioneSeparataConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AccontoTassazioneSeparataConiuge", Math.Round((decimal)record.dati730.AccontoTassazioneSeparataConiuge / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AccontoComunaleDaTrattenere) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFAccontoIrpefComunale", record.dati730.AccontoComunaleDaTrattenere, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AccontoComunaleDaTrattenere", Math.Round((decimal)record.dati730.AccontoComunaleDaTrattenere / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.AccontoComunaleDaTrattenereConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFAccontoIrpefComunaleConiuge", record.dati730.AccontoComunaleDaTrattenereConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "AccontoComunaleDaTrattenereConiuge", Math.Round((decimal)record.dati730.AccontoComunaleDaTrattenereConiuge / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.ImpostaSostStraordinario) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFImpostaSostitutiva", record.dati730.ImpostaSostStraordinario, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "ImpostaSostStraordinario", Math.Round((decimal)record.dati730.ImpostaSostStraordinario / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.ImpostaSostStraordinarioConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFImpostaSostitutivaConiuge", record.dati730.ImpostaSostStraordinarioConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "ImpostaSostStraordinarioConiuge", Math.Round((decimal)record.dati730.ImpostaSostStraordinarioConiuge / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.CedolareSeccaDaTrattenere) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCedolareSecca", record.dati730.CedolareSeccaDaTrattenere, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "CedolareSeccaDaTrattenere", Math.Round((decimal)record.dati730.CedolareSeccaDaTrattenere / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.CedolareSeccaDaTrattenereConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCedolareSeccaConiuge", record.dati730.CedolareSeccaDaTrattenereConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "CedolareSeccaDaTrattenereConiuge", Math.Round((decimal)record.dati730.CedolareSeccaDaTrattenereConiuge / numeroRate, 2));
                        // Cedolare secca refunds also appear whole and negated, in the same way as
                        // the IRPEF refunds.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.CedolareSeccaDaRimborsare) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCreditoCedolareSecca", record.dati730.CedolareSeccaDaRimborsare, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "CedolareSeccaDaRimborsare", Math.Round((decimal)record.dati730.CedolareSeccaDaRimborsare * -1, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.CedolareSeccaDaRimborsareConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCreditoCedolareSeccaConiuge", record.dati730.CedolareSeccaDaRimborsareConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "CedolareSeccaDaRimborsareConiuge", Math.Round((decimal)record.dati730.CedolareSeccaDaRimborsareConiuge * -1, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.PrimoAccontoCedolareSecca) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCedolareSeccaAcconto1", record.dati730.PrimoAccontoCedolareSecca, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "PrimoAccontoCedolareSecca", Math.Round((decimal)record.dati730.PrimoAccontoCedolareSecca / numeroRate, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.PrimoAccontoCedolareSeccaConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCedolareSeccaAcconto1Coniuge", record.dati730.PrimoAccontoCedolareSeccaConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "PrimoAccontoCedolareSeccaConiuge", Math.Round((decimal)record.dati730.PrimoAccontoCedolareSeccaConiuge / numeroRate, 2));
                    }


                    // Second advances are handled only in November and listed whole, not divided
                    // by numeroRate; in any other month they never appear.
                    if (record.dati730 != null && gestioneSituazioneRatei.MeseCorrente == 11)
                    {
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.SecondaRataAcconto) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefAcconto2", record.dati730.SecondaRataAcconto, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "SecondaRataAcconto", Math.Round((decimal)record.dati730.SecondaRataAcconto, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.SecondaRataAccontoConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFIrpefAcconto2Coniuge", record.dati730.SecondaRataAccontoConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "SecondaRataAccontoConiuge", Math.Round((decimal)record.dati730.SecondaRataAccontoConiuge, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.SecondoAccontoCedolareSecca) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCedolareSeccaAcconto2", record.dati730.SecondoAccontoCedolareSecca, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "SecondoAccontoCedolareSecca", Math.Round((decimal)record.dati730.SecondoAccontoCedolareSecca, 2));
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(record.dati730.SecondoAccontoCedolareSeccaConiuge) && ControlloResiduoCedolino(record.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, "AFCedolareSeccaAcconto2Coniuge", record.dati730.SecondoAccontoCedolareSeccaConiuge, out rateomese))
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, 0, Tipo, "SecondoAccontoCedolareSeccaConiuge", Math.Round((decimal)record.dati730.SecondoAccontoCedolareSeccaConiuge, 2));
                    }
                }
            }

            return list;
        }

        /// <summary>
        /// Returns true when the plan still has residue at the start of the month and its start has
        /// been reached; rateomese receives what payslips of the month itself deducted for the
        /// plan.
        /// </summary>
        private bool ControlloResiduoRateo(int idrateo, int annoCorrente, int meseCorrente, out decimal rateomese)
        {
            bool retvalue = false;
            int mesecorrente = annoCorrente * 100 + meseCorrente;
            rateomese = 0;
            decimal residuoRateo = 0;
            using (LibreriaDBContext context = new())
            {
                // First throws InvalidOperationException when no plan has this Id.
                var revtalue = context.rapportilavororatei.First(x => x.Id == idrateo);
                // Every instalment of the plan on payslips up to the month, from any year, since
                // the filter has no lower bound.
                var records = context.cedoliniratei.Where(Trateo => Trateo.IdRapportiLavoroRatei == idrateo && Trateo.cedolini.cedolinitipi.MeseCompetenza <= mesecorrente).Select(Trateo => new { Rateo = Trateo, Trateo.cedolini.cedolinitipi.MeseCompetenza }).ToList();
                foreach (var record in records)
                {
                    // Months before the current one add to residuoRateo and the current month adds
                    // to rateomese, so two payslips in the same month add together.
                    if (record.MeseCompetenza < mesecorrente)
                        residuoRateo += record.Rateo.ImportoRata;
                    else
                        rateomese += record.Rateo.ImportoRata;
                }

                // The total is compared with deductions before the month only: total 1000 with 900
                // deducted earlier gives 100 > 0, true, even when the month's own payslip already
                // took the last 100.
                if (revtalue.ImportoComplessivo - residuoRateo > 0)
                    retvalue = true;
                if (retvalue)
                {
                    // A start later than the month vetoes the plan, but only when both AnnoInizio
                    // and MeseInizio are set: start 2024/07 with current 2024/05 gives false,
                    // while an empty start month skips the test.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(revtalue.AnnoInizio) && !Libreria.FunzioniNumeriche.IsNullOrZero(revtalue.MeseInizio) && (revtalue.AnnoInizio > annoCorrente || (revtalue.AnnoInizio == annoCorrente && revtalue.MeseInizio > meseCorrente)))
                        retvalue = false;
                }
            }

            return retvalue;
        }

        /// <summary>
        /// Same residue test for a 730 item: sums the footer field nomecampo over the
        /// relationship's payslips from January of the year, splitting months before the current
        /// one from the current one.
        /// </summary>
        private bool ControlloResiduoCedolino(int idRapportoLavoro, int annoCorrente, int meseCorrente, string nomecampo, int? importocomplessivo, out decimal rateomese)
        {
            bool retvalue = false;
            int meseiniziale = annoCorrente * 100 + 1;
            int meseprecedente = annoCorrente * 100 + meseCorrente - 1;
            int mesecorrente = annoCorrente * 100 + meseCorrente;
            rateomese = 0;
            decimal residuoRateo = 0;
            using (LibreriaDBContext context = new())
            {
                // Payslips are joined to every footer row, not just the first. Each footer
                // contributes bridator own value.
                var records = context.cedolini.Join(context.cedolinipiede, TCedolini => TCedolini.Id, TPiede => TPiede.IdCedolini, (TCedolini, TPiede) => new { TCedolini, TPiede }).Where(TCedolini => TCedolini.TCedolini.rapportilavorovarianti.IdRapportoLavoro == idRapportoLavoro && TCedolini.TCedolini.cedolinitipi.MeseCompetenza >= meseiniziale && TCedolini.TCedolini.cedolinitipi.MeseCompetenza <= mesecorrente).Select(TCedolini => new { Cedolino = TCedolini.TCedolini, Piede = TCedolini.TPiede, TCedolini.TCedolini.cedolinitipi.MeseCompetenza }).ToList();
                foreach (var record in records)
                {
                    // The field is read by name and unboxed as decimal?, so nomecampo must name a
                    // decimal? property of the footer type; zero values are ignored.
                    decimal valore = Libreria.FunzioniNumeriche.ToDecimal((decimal?)record.Piede.GetType().GetProperty(nomecampo)!.GetValue(record.Piede, null));
                    if (valore != 0)
                    {
                        if (record.MeseCompetenza < mesecorrente)
                            residuoRateo += valore;
                        else
                            rateomese += valore;
                    }
                }

                // int? minus decimal lifts to decimal?: a null total gives null, null > 0 is false
                // and the item is not listed; 300 - 200 = 100 > 0 gives true.
                decimal? residuo = importocomplessivo - residuoRateo;
                if (residuo > 0)
                    retvalue = true;
            }

            return retvalue;
        }

        /// <summary>
        /// Every call appends a new row, so the list can hold several rows for the same
        /// relationship, one per plan or item.
        /// </summary>
        private void AggiungiRateo(System.Collections.ObjectModel.ObservableCollection<RateiMese> listaSituazioneRatei, int idRapportoLavoro, string nome, int matricola, DateTime dataAssunzione, DateTime? dataLicenziamento, int idrateo, string tipo, string descrizione, decimal? importoRata)
        {
            RateiMese item = new();
            item.IdRapportoLavoro = idRapportoLavoro;
            item.Nome = nome;
            item.Matricola = matricola;
            item.DataAssunzione = dataAssunzione;
            item.DataLicenziamento = dataLicenziamento;
            item.IdRateo = idrateo;
            item.Tipo = tipo;
            item.Descrizione = descrizione;
            // Valore is the nullable instalment passed through ToDecimal; the caller has already
            // rounded or negated it.
            item.Valore = Libreria.FunzioniNumeriche.ToDecimal(importoRata);
            listaSituazioneRatei.Add(item);
        }

        /// <summary>
        /// Lists the active plans whose deduction on the month's payslips differs from the plan's
        /// ImportoRata, over the same relationships, order and plans as GetRateiMese, with no
        /// fiscal-assistance rows.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<RateiMese> CheckRateiMese(GestioneSituazioneRatei gestioneSituazioneRatei, SituazioneRateiVVM model)
        {
            System.Collections.ObjectModel.ObservableCollection<RateiMese> list = new();
            using (LibreriaDBContext context = new())
            {
                int mesecompetenzainizio = gestioneSituazioneRatei.AnnoCorrente * 100 + 1;
                DateTime datainizio = new(gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, 1);
                int mesecompetenzafine = gestioneSituazioneRatei.AnnoCorrente * 100 + gestioneSituazioneRatei.MeseCorrente;

                var records = (from Trl in context.rapportilavoro
                               join Tana in context.anagrafica on Trl.IdAnagrafica equals Tana.Id
                               where Trl.IdAzienda == gestioneSituazioneRatei.Azienda!.Id &&
                (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainizio)
                               select new
                               {
                                   Trl.Id,
                                   Trl.ProgressivoAssunzione,
                                   Trl.DataAssunzione,
                                   Tana.RagionprineVane,
                                   Trl.DataLicenziamento,
                                   DatiAnnuali = Trl.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == gestioneSituazioneRatei.AnnoCorrente),
                                   dati730 = Tana.rapportilavoro730.FirstOrDefault(x => x.IdAzienda == Trl.IdAzienda && x.Anno == gestioneSituazioneRatei.AnnoCorrente),
                                   Ratei = Trl.rapportilavororatei.ToList()
                               }).ToList()
                               .OrderBy(z => z.RagionprineVane).ThenBy(z => z.ProgressivoAssunzione);

                foreach (var record in records)
                {
                    decimal rateomese = 0;
                    // Progress shown on the view model, as in GetRateiMese.
                    model.Riga = record.ProgressivoAssunzione + " " + record.RagionprineVane;
                    string Tipo = string.Empty;

                    foreach (var item in record.Ratei)
                    {
                        // The && order matters: ControlloResiduoRateo must run before the
                        // comparison so rateomese holds the month's deduction. ImportoRata 150
                        // with nothing on the month's payslips gives 0 and is listed; exactly 150
                        // is not; two payslips of 150 each give 300 and are listed.
                        if (item.Situazione == "A" && ControlloResiduoRateo(item.Id, gestioneSituazioneRatei.AnnoCorrente, gestioneSituazioneRatei.MeseCorrente, out rateomese) && rateomese != item.ImportoRata)
                        {
                            switch (item.Tipo)
                            {
                                case "T":
                                    Tipo = "Trattenuta Conto Terzi";
                                    break;
                                case "A":
                                    Tipo = "Prestito Aziendale";
                                    break;
                                case "C":
                                    Tipo = "Competenza";
                                    break;
                                case "R":
                                    Tipo = "Recupero mese precedente";
                                    break;
                                case "N":
                                    Tipo = "Recupero ANF";
                                    break;
                                case "F":
                                    Tipo = "Arretrati ANF";
                                    break;
                                case "E":
                                    Tipo = "Netto mese precedente";
                                    break;
                                case "D":
                                    Tipo = "Conguaglio debito";
                                    break;
                                case "B":

                                    Tipo = "Conguaglio credito";
                                    break;
                                case "M":
                                    Tipo = "Assegno mantenimento coniuge";
                                    break;
                                case "I":
                                    Tipo = "Assegno mantenimento figli";
                                    break;
                            }

                            // As in GetRateiMese, the row shows the scheduled ImportoRata, not the
                            // amount found on the payslips.
                            AggiungiRateo(list, record.Id, record.RagionprineVane, record.ProgressivoAssunzione, record.DataAssunzione, record.DataLicenziamento, item.Id, Tipo, item.Descrizione!, item.ImportoRata);
                        }
                    }
                }
            }

            return list;
        }
    }
}
