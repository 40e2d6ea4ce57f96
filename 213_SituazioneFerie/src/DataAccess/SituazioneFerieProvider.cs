/*
 * Builds a holiday and leave report for one company from its employment relationships, their
 * variants, annual carry-over data and payslips, all read through LibreriaDBContext.
 * GetSituazioneFerie delegates to the private SituazioneFerie method. That method makes a FERIE, a
 * PERMESSI and a TOTALI row per relationship. It values each row with minimum rates from
 * CalcolaMinimi, can convert hour-based holidays into days, sums per-employee and grand totals,
 * and then sorts the rows. GetSituazioneAttivita gives a simpler per-relationship residue balance
 * restricted to one activity, and GetListaAttivita lists a company's activities. Each method opens
 * and disposes its own context, and they share no state.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using SituazioneFerie.Model;
using SituazioneFerie.VVModel;
using LibreriaPaghe.CalcolaMinimi;
using LibreriaPaghe.CalcolaMinimi.Model;

namespace SituazioneFerie.DataAccess
{
    /// <summary>
    /// Stateless provider: every public or internal method opens its own LibreriaDBContext, so
    /// instances can be created freely and calls made in any order.
    /// </summary>
    public class SituazioneFerieProvider
    {
        /// <summary>
        /// The result is built in four passes over ret: row creation per relationship, hour-to-day
        /// conversion of FERIE rows, residue and value totals, then grand totals and sorting. The
        /// totals pass relies on the rows of one relationship being appended together as FERIE,
        /// PERMESSI, TOTALI, so the later passes must keep that insertion order until the final
        /// sort.
        /// </summary>
        private ObservableCollection<SituazioneFerie.Model.SituazioneFerie> SituazioneFerie(GestioneSituazioneFerie gestioneSituazioneFerie, SituazioneFerie.VVModel.SituazioneFerieVVM model)
        {
            // giorno is the last day of the current month, and a variant counts only if bridator start
            // date falls on or before it.
            var giorno = new DateTime(gestioneSituazioneFerie.AnnoCorrente, gestioneSituazioneFerie.MeseCorrente, 1);
            // Adding a month to day 1 and stepping back one day gives the month's last day
            // whatever its length: for month 2 this lands on 28 or 29.
            giorno = giorno.AddMonths(1);
            giorno = giorno.AddDays(-1);
            ObservableCollection<SituazioneFerie.Model.SituazioneFerie> ret = new ObservableCollection<SituazioneFerie.Model.SituazioneFerie>();
            using (var DNROC = new LibreriaDBContext())
            {
                // Only written inside the loop; the value from the last CalcolaMinimi call is
                // kept, and the rates are copied into rr right away.
                Minimi minimi = new Minimi();
                // Competence months are encoded as year*100+month, so the payslip range runs from
                // month 1 to AlMeseDi of AnnoCorrente. With AlMeseDi 4 the range is year*100+1 to
                // year*100+4.
                var mesecompetenzainizio = gestioneSituazioneFerie.AnnoCorrente * 100 + 1;
                // A relationship dismissed before the first day of the AlMeseDi month is left out.
                // One dismissed on that day or later stays in.
                var datainizio = new DateTime(gestioneSituazioneFerie.AnnoCorrente, gestioneSituazioneFerie.AlMeseDi, 1);
                var mesecompetenzafine = gestioneSituazioneFerie.AnnoCorrente * 100 + gestioneSituazioneFerie.AlMeseDi;
                // A single projection loads each relationship together with its eligible variants,
                // this year's annual row and the payslips in the competence range. All later work
                // runs in memory on these lists.
                var lista = from Trl in DNROC.rapportilavoro
                            where Trl.IdAzienda == gestioneSituazioneFerie.Azienda.Id
                            && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainizio)
                            select new
                            {
                                // RagionprineVane is used as the display name and, later, as the
                                // name sort key.
                                IdRapportoLavoro = Trl.Id, Matricola = Trl.ProgressivoAssunzione, Trl.DataAssunzione, Nome = Trl.anagrafica.RagionprineVane, Trl.TipoMaturazioneFerie, Trl.TipoMaturazionePermessi,
                                Varianti = (from Trlv in Trl.rapportilavorovarianti
                                            where Trlv.aziendeattivita.TipoPaghe == null || (Trlv.aziendeattivita.TipoPaghe != "P" && Trlv.aziendeattivita.TipoPaghe != "E" && Trlv.aziendeattivita.TipoPaghe != "T")
                                            select new
                                            {
                                                // Variants belonging to activities whose TipoPaghe
                                                // is "P", "E" or "T" are filtered out here. A
                                                // relationship with only such variants gets no rows.
                                                Trlv.aziendeattivita.TipoPaghe,
                                                Variante = Trlv,
                                                Qualifica = Trlv.qualifiche,
                                                CassaEdile = Trlv.aziendeattivita.aziendeattivitaenti.FirstOrDefault(x => x.aziendeenti.IdCasseEdili != null).aziendeenti.casseedili,
                                                Contratto = Trlv.contratti,
                                                ComuneSede = Trlv.aziendeattivita.aziendesedi.anagrafica.ComuneLegale,
                                            }).ToList(),
                                Annuali = Trl.rapportilavorodatiannuali.Where(z => z.Anno == gestioneSituazioneFerie.AnnoCorrente).FirstOrDefault(),
                                Cedolini = (from Tcedo in DNROC.cedolini
                                            where Tcedo.rapportilavorovarianti.IdRapportoLavoro == Trl.Id
                                            && Tcedo.cedolinitipi.MeseCompetenza >= mesecompetenzainizio
                                            && Tcedo.cedolinitipi.MeseCompetenza <= mesecompetenzafine
                                            select new
                                            {
                                                // Payslips are matched by relationship, not by
                                                // variant, so those issued under any of the
                                                // relationship's variants count toward the sums, not
                                                // only those of the variant in force.
                                                Variante = Tcedo.rapportilavorovarianti,
                                                Tcedo.CoefficienteFerie,
                                                Tcedo.CoefficientePermessi,
                                                Tcedo.FerieMese,
                                                Tcedo.PermessiMese
                                            }).ToList()
                            };
                foreach (var record in lista)
                {
                    // A relationship with no eligible variant produces no rows at all.
                    if (record.Varianti.Count() == 0) continue;
                    // Riga is updated per processed relationship before any row is built, so it
                    // also changes for relationships skipped further down.
                    model.Riga = record.Matricola.ToString() + " " + record.Nome;
                    // rr collects the per-relationship values, including the minimum rates, that
                    // the three rows below read.
                    Record rr = new Record();
                    rr.IdRapportoLavoro = record.IdRapportoLavoro;
                    rr.Matricola = record.Matricola;
                    rr.DataAssunzione = record.DataAssunzione;
                    rr.Nome = record.Nome;
                    rr.TipoMaturazioneFerie = record.TipoMaturazioneFerie;
                    rr.TipoMaturazionePermessi = record.TipoMaturazionePermessi;
                    // The variant in force is the latest one whose start date is not after giorno.
                    // Bridator minimum rates value the residues.
                    var varvinc = record.Varianti.Where(x => x.Variante.IdRapportoLavoro == record.IdRapportoLavoro && x.Variante.Decorrenza <= giorno).OrderByDescending(o => o.Variante.Decorrenza).FirstOrDefault();
                    if (varvinc != null)
                    {
                        // With swStampaImpiegati set, only relationships whose variant in force
                        // has a qualification with TipoMalattia "M" go on; the rest are dropped
                        // before any row is made.
                        if (gestioneSituazioneFerie.swStampaImpiegati && varvinc.Qualifica.TipoMalattia != "M") continue;
                        var variante = varvinc.Variante;
                        if (variante != null)
                        {
                            rr.IdRapportoLavoroVarianti = variante.Id;
                            rr.TipoPaghe = varvinc.TipoPaghe;
                            int? idprovincia = null;
                            if (varvinc.ComuneSede != null)
                            {
                                // The province starts from the municipality of the activity's
                                // office; it stays null when that municipality is missing or not
                                // found.
                                Comuni comune = RicercaComuneProvider.GetComune(varvinc.ComuneSede);
                                if (comune != null) idprovincia = comune.IdProvincia;
                            }
                            // When a building workers' fund is linked, bridator province takes the
                            // place of the province of the office's municipality in the minimum
                            // rate lookup.
                            if (varvinc.CassaEdile != null) idprovincia = varvinc.CassaEdile.IdProvincia;
                            // The year and MeseCorrente month decide which minimum rates apply.
                            // The rates are stored on rr and later copied onto the FERIE and
                            // PERMESSI rows.
                            minimi = CalcolaMinimi.Calcola(rr.IdRapportoLavoroVarianti, TipoCalcolo.MINIMI, gestioneSituazioneFerie.AnnoCorrente, gestioneSituazioneFerie.MeseCorrente, idprovincia);
                            rr.RetribuzioneOraria = minimi.RetribuzioneOraria;
                            rr.RetribuzioneGiornaliera = minimi.RetribuzioneGiornaliera;
                        }
                    }
                    // No variant is in force by giorno, so the relationship gets no rows, even
                    // though it passed the query filters.
                    if (varvinc == null) continue;
                    string tipo = "FERIE";
                    // x doubles as the row kind and as IndiceOrdinamento, which keeps FERIE,
                    // PERMESSI and TOTALI in that order within one employee after sorting.
                    for (int x = 0; x < 3; x++)
                    {
                        switch (x)
                        {
                            case 0:
                                tipo = "FERIE";
                                break;
                            case 1:
                                tipo = "PERMESSI";
                                break;
                            case 2:
                                tipo = "TOTALI";
                                break;
                        }
                        // The lookup reuses an existing row for the same relationship and kind. A
                        // new row is created when none is found.
                        SituazioneFerie.Model.SituazioneFerie r = ret.FirstOrDefault(z => z.IdRapportoLavoro == record.IdRapportoLavoro && z.Tipo == tipo);
                        if (r == null)
                        {
                            r = new SituazioneFerie.Model.SituazioneFerie();
                            r.IdRapportoLavoro = record.IdRapportoLavoro;
                            r.NomeOrdinamento = record.Nome;
                            // MatricolaOrdinamento and NomeOrdinamento are set on every row, so
                            // all three rows of an employee sort together. The visible Matricola,
                            // DataAssunzione and Nome go only on the FERIE row, so the identity
                            // prints once.
                            r.MatricolaOrdinamento = FunzioniNumeriche.ToInt(record.Matricola);
                            r.IndiceOrdinamento = x;
                            r.Tipo = tipo;
                            // Maturation code "G" means days ("GG."), and any other code means
                            // hours ("ORE"). The TOTALI row leaves TipoMaturazione unset.
                            if(tipo == "FERIE") r.TipoMaturazione = (record.TipoMaturazioneFerie == "G" ? "GG." : "ORE");
                            if (tipo == "PERMESSI") r.TipoMaturazione = (record.TipoMaturazionePermessi == "G" ? "GG." : "ORE");
                            if (x == 0)
                            {
                                r.Matricola = record.Matricola;
                                r.DataAssunzione = record.DataAssunzione;
                                r.Nome = record.Nome;
                            }
                            // DivisoreOre is the number of hours in one working day. It is
                            // computed only for an hour-based FERIE row when conversion to days is
                            // requested, and the conversion pass later uses it.
                            if (gestioneSituazioneFerie.swTrasformazioneFerie && x == 0 && record.TipoMaturazioneFerie != "G")
                            {
                                // Weekly hours come from the contract, overridden by the variant's
                                // OreSettimanali and then by OrePartTime, each only when non-zero.
                                decimal totaleoresettimanali = varvinc.Contratto.OreSettimanali.ToDecimal();
                                if (!varvinc.Variante.OreSettimanali.IsNullOrZero()) totaleoresettimanali = varvinc.Variante.OreSettimanali.ToDecimal();
                                if (!varvinc.Variante.OrePartTime.IsNullOrZero()) totaleoresettimanali = varvinc.Variante.OrePartTime.ToDecimal();
                                // Example: 40 weekly hours on a 5-day schedule give 8.00. A
                                // 20-hour part-time on 6 days gives 3.33.
                                if (varvinc.Variante.TipoOrarioSettimanale == "5") r.DivisoreOre = (totaleoresettimanali / 5).Arrotonda(2);
                                else if (varvinc.Variante.TipoOrarioSettimanale == "6") r.DivisoreOre = (totaleoresettimanali / 6).Arrotonda(2);
                                else
                                {
                                    // On a schedule other than 5 or 6 days, the first non-zero
                                    // weekday, Monday to Sunday, is taken as the daily hours. If
                                    // every day is zero the divisor stays 0 and the row keeps bridator
                                    // hours.
                                    if (!varvinc.Variante.OreLunedi.IsNullOrZero()) r.DivisoreOre = varvinc.Variante.OreLunedi.ToDecimal();
                                    else if (!varvinc.Variante.OreMartedi.IsNullOrZero()) r.DivisoreOre = varvinc.Variante.OreMartedi.ToDecimal();
                                    else if (!varvinc.Variante.OreMercoledi.IsNullOrZero()) r.DivisoreOre = varvinc.Variante.OreMercoledi.ToDecimal();
                                    else if (!varvinc.Variante.OreGiovedi.IsNullOrZero()) r.DivisoreOre = varvinc.Variante.OreGiovedi.ToDecimal();
                                    else if (!varvinc.Variante.OreVenerdi.IsNullOrZero()) r.DivisoreOre = varvinc.Variante.OreVenerdi.ToDecimal();
                                    else if (!varvinc.Variante.OreSabato.IsNullOrZero()) r.DivisoreOre = varvinc.Variante.OreSabato.ToDecimal();
                                    else if (!varvinc.Variante.OreDomenica.IsNullOrZero()) r.DivisoreOre = varvinc.Variante.OreDomenica.ToDecimal();
                                }
                            }
                            // The row is added before its values are filled in. Later changes made
                            // through r still reach the item in ret.
                            ret.Add(r);
                            // The TOTALI row is added here and leaves the loop without payslip
                            // sums or a rate. Bridator values are filled in later by the running totals
                            // pass.
                            if (x == 2) break;
                            // Hour-based rows take the hourly minimum and day-based rows the daily
                            // one. Both are kept in RetribuzioneOraria, which later multiplies the
                            // residue quantity, whatever its unit.
                            if (r.TipoMaturazione == "ORE") r.RetribuzioneOraria = rr.RetribuzioneOraria;
                            else r.RetribuzioneOraria = rr.RetribuzioneGiornaliera;
                            // Counters start at zero so the AggiungiValore sums below begin from a
                            // known value.
                            r.ResidueAP = 0;
                            r.Maturate = 0;
                            r.Godute = 0;
                            r.GoduteAP = 0;
                            r.TotaleResiduo = 0;
                            r.TotaleResiduoAP = 0;
                            if (record.Annuali != null)
                            {
                                // If either annual residue is set, the row takes the one for bridator
                                // own kind, which can still be null.
                                if (record.Annuali.FerieResidue != null || record.Annuali.PermessiResidui != null)
                                {
                                    if (tipo == "FERIE") r.ResidueAP = record.Annuali.FerieResidue;
                                    else r.ResidueAP = record.Annuali.PermessiResidui;
                                }
                            }
                        }
                        // Maturate adds up the monthly accrual coefficients and Godute adds up the
                        // amounts taken, each for the row's own kind. A TOTALI row matches no case
                        // and stays unchanged.
                        foreach (var Rcedo in record.Cedolini)
                        {
                            switch (tipo)
                            {
                                case "FERIE":
                                    r.Maturate = r.Maturate.AggiungiValore(Rcedo.CoefficienteFerie);
                                    r.Godute = r.Godute.AggiungiValore(Rcedo.FerieMese);
                                    break;
                                case "PERMESSI":
                                    r.Maturate = r.Maturate.AggiungiValore(Rcedo.CoefficientePermessi);
                                    r.Godute = r.Godute.AggiungiValore(Rcedo.PermessiMese);
                                    break;
                            }
                        }
                        // GoduteAP is the share of the taken amount charged against last year's
                        // residue: the smaller of Godute and ResidueAP. Example: ResidueAP 10 with
                        // Godute 4 gives 4; with Godute 12 it gives 10.
                        if (!r.Godute.IsNullOrZero())
                        {
                            if (!r.ResidueAP.IsNullOrZero())
                            {
                                if (r.Godute >= r.ResidueAP) r.GoduteAP = r.ResidueAP;
                                else r.GoduteAP = r.Godute;
                            }
                        }
                    }
                }
            }
            // Conversion runs before the totals pass, so converted rows get their residues and
            // values in days. Only FERIE rows with a non-zero DivisoreOre change, and they are
            // relabelled "GG.".
            foreach (var o in ret)
            {
                if (o.Tipo == "FERIE" && o.TipoMaturazione == "ORE" && o.DivisoreOre != 0)
                {
                    o.TipoMaturazione = "GG.";
                    // Quantities are divided by hours per day and the hourly rate is multiplied by
                    // it. Example: 16 hours at divisor 8 become 2.00 days, and a rate of 10 per
                    // hour becomes 80.00 per day, so the value stays the same.
                    if (!o.ResidueAP.IsNullOrZero()) o.ResidueAP = (o.ResidueAP.Value / o.DivisoreOre).Arrotonda(2);
                    if (!o.Maturate.IsNullOrZero()) o.Maturate = (o.Maturate.Value / o.DivisoreOre).Arrotonda(2);
                    if (!o.Godute.IsNullOrZero()) o.Godute = (o.Godute.Value / o.DivisoreOre).Arrotonda(2);
                    if (!o.GoduteAP.IsNullOrZero()) o.GoduteAP = (o.GoduteAP.Value / o.DivisoreOre).Arrotonda(2);
                    if (!o.TotaleResiduo.IsNullOrZero()) o.TotaleResiduo = (o.TotaleResiduo.Value / o.DivisoreOre).Arrotonda(2);
                    if (!o.TotaleResiduoAP.IsNullOrZero()) o.TotaleResiduoAP = (o.TotaleResiduoAP.Value / o.DivisoreOre).Arrotonda(2);
                    if (!o.RetribuzioneOraria.IsNullOrZero()) o.RetribuzioneOraria = (o.RetribuzioneOraria * o.DivisoreOre).Arrotonda(2);
                }
            }
            // Running totals per employee, reset each time that employee's TOTALI row is reached.
            decimal totalevalore = 0, totalevaloreap = 0;
            foreach (var o in ret)
            {
                if (o.Tipo == "TOTALI")
                {
                    // Because rows were appended FERIE, PERMESSI, TOTALI per relationship, this
                    // TOTALI row receives the sum of the two rows just before it.
                    o.ValoreResiduo = totalevalore;
                    o.ValoreResiduoAP = totalevaloreap;
                    totalevalore = 0;
                    totalevaloreap = 0;
                }
                else
                {
                    // Residue = previous-year residue + accrued - taken. Example: 5 + 2 - 3 = 4,
                    // and at a rate of 80 the value is 320.00.
                    o.TotaleResiduo = o.ResidueAP.AggiungiValore(o.Maturate);
                    o.TotaleResiduo = o.TotaleResiduo.SottraiValore(o.Godute);
                    o.ValoreResiduo = Math.Round(o.TotaleResiduo.Value * o.RetribuzioneOraria, 2);
                    // The previous-year residue left over is ResidueAP minus everything taken, and
                    // it is set only while ResidueAP is positive and larger than Godute. Otherwise
                    // TotaleResiduoAP keeps the zero set at creation.
                    if (o.ResidueAP > 0 && o.ResidueAP > o.Godute)
                    {
                        o.TotaleResiduoAP = o.ResidueAP - o.Godute;
                        o.ValoreResiduoAP = Math.Round((o.ResidueAP - o.Godute).Value * o.RetribuzioneOraria, 2);
                    }
                    totalevalore += o.ValoreResiduo;
                    totalevaloreap += o.ValoreResiduoAP;
                }
            }
            // Two passes add grand totals, first for hour-based rows (x 0, "ORE") and then for
            // day-based rows (x 1, "GG."), each with one FERIE and one PERMESSI summary.
            for (int x = 0; x < 2; x++)
            {
                string tipomaturazione = "ORE";
                if (x > 0) tipomaturazione = "GG.";
                SituazioneFerie.Model.SituazioneFerie r = new SituazioneFerie.Model.SituazioneFerie();
                r.Nome = "TOTALI";
                r.Tipo = "FERIE";
                // The maximum Matricola key and the string of z characters put the summary rows
                // after every employee under either sort order.
                r.MatricolaOrdinamento = 99999999;
                r.NomeOrdinamento = "zzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzz";
                // IdRapportoLavoro and IndiceOrdinamento set to x place the "ORE" summaries before
                // the "GG." ones. Only the FERIE summary carries the name "TOTALI".
                r.IdRapportoLavoro = x;
                r.IndiceOrdinamento = x;
                r.TipoMaturazione = tipomaturazione;
                // Summaries already added have a different Tipo or TipoMaturazione from the ones
                // being summed here, and TOTALI rows never match, so no summary is counted twice.
                r.TotaleResiduo = ret.Where(z => z.Tipo == "FERIE" && z.TipoMaturazione == tipomaturazione).Select(z => z.TotaleResiduo).Sum();
                r.TotaleResiduoAP = ret.Where(z => z.Tipo == "FERIE" && z.TipoMaturazione == tipomaturazione).Select(z => z.TotaleResiduoAP).Sum();
                r.ValoreResiduo = ret.Where(z => z.Tipo == "FERIE" && z.TipoMaturazione == tipomaturazione).Select(z => z.ValoreResiduo).Sum();
                r.ValoreResiduoAP = ret.Where(z => z.Tipo == "FERIE" && z.TipoMaturazione == tipomaturazione).Select(z => z.ValoreResiduoAP).Sum();
                ret.Add(r);
                r = new SituazioneFerie.Model.SituazioneFerie();
                r.Tipo = "PERMESSI";
                r.MatricolaOrdinamento = 99999999;
                r.NomeOrdinamento = "zzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzzz";
                r.IdRapportoLavoro = x;
                r.IndiceOrdinamento = x;
                r.TipoMaturazione = tipomaturazione;
                r.TotaleResiduo = ret.Where(z => z.Tipo == "PERMESSI" && z.TipoMaturazione == tipomaturazione).Select(z => z.TotaleResiduo).Sum();
                r.TotaleResiduoAP = ret.Where(z => z.Tipo == "PERMESSI" && z.TipoMaturazione == tipomaturazione).Select(z => z.TotaleResiduoAP).Sum();
                r.ValoreResiduo = ret.Where(z => z.Tipo == "PERMESSI" && z.TipoMaturazione == tipomaturazione).Select(z => z.ValoreResiduo).Sum();
                r.ValoreResiduoAP = ret.Where(z => z.Tipo == "PERMESSI" && z.TipoMaturazione == tipomaturazione).Select(z => z.ValoreResiduoAP).Sum();
                ret.Add(r);
            }
            
            // Order code "P" sorts by Matricola and any other code by name. OrderBy is stable, so
            // the FERIE and PERMESSI summaries with equal keys keep their insertion order.
            if(gestioneSituazioneFerie.OrdineStampa.Codice == "P") ret = new ObservableCollection<SituazioneFerie.Model.SituazioneFerie>(ret.OrderBy(o => o.MatricolaOrdinamento).ThenBy(o => o.IdRapportoLavoro).ThenBy(o => o.IndiceOrdinamento));
            else ret = new ObservableCollection<SituazioneFerie.Model.SituazioneFerie>(ret.OrderBy(o => o.NomeOrdinamento).ThenBy(o => o.IdRapportoLavoro).ThenBy(o => o.IndiceOrdinamento));
            return ret;
        }
        /// <summary>
        /// Returns the company's activities, each passed to CopiaProprieta with a fresh
        /// Aziendeattivita. The fresh objects are what the collection holds.
        /// </summary>
        internal ObservableCollection<Aziendeattivita> GetListaAttivita(int idazienda)
        {
            ObservableCollection<Aziendeattivita> ret = new ObservableCollection<Aziendeattivita>();
            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var o in DNROC.aziendeattivita.Where(z => z.IdAziende == idazienda))
                {
                    Aziendeattivita temp = new Aziendeattivita();
                    o.CopiaProprieta(temp);
                    ret.Add(temp);
                }
            }
            return ret;
        }
        /// <summary>
        /// Per-relationship residue balance restricted to the activity in AttivitaCorrente. Unlike
        /// the main report, giorno here is the last day of AlMeseDi, not of MeseCorrente.
        /// </summary>
        internal ObservableCollection<SituazioneAttivita> GetSituazioneAttivita(SituazioneFerieVVM model)
        {
            var giorno = new DateTime(model.GestioneSituazioneFerie.AnnoCorrente, model.GestioneSituazioneFerie.AlMeseDi, 1);
            giorno = giorno.AddMonths(1);
            giorno = giorno.AddDays(-1);
            ObservableCollection<SituazioneAttivita> ret = new ObservableCollection<SituazioneAttivita>();
            using (var DNROC = new LibreriaDBContext())
            {
                // Same competence range as the main report: month 1 to AlMeseDi of AnnoCorrente,
                // encoded as year*100+month.
                var mesecompetenzainizio = model.GestioneSituazioneFerie.AnnoCorrente * 100 + 1;
                var datainizio = new DateTime(model.GestioneSituazioneFerie.AnnoCorrente, model.GestioneSituazioneFerie.AlMeseDi, 1);
                var mesecompetenzafine = model.GestioneSituazioneFerie.AnnoCorrente * 100 + model.GestioneSituazioneFerie.AlMeseDi;
                // Same relationship query as the main report, except that each variant carries its
                // level code and no qualification, fund or contract.
                var lista = from Trl in DNROC.rapportilavoro
                            where Trl.IdAzienda == model.GestioneSituazioneFerie.Azienda.Id
                            && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainizio)
                            select new
                            {
                                IdRapportoLavoro = Trl.Id,
                                Matricola = Trl.ProgressivoAssunzione,
                                Trl.DataAssunzione,
                                Nome = Trl.anagrafica.RagionprineVane,
                                Trl.TipoMaturazioneFerie,
                                Trl.TipoMaturazionePermessi,
                                Varianti = (from Trlv in Trl.rapportilavorovarianti
                                            where Trlv.aziendeattivita.TipoPaghe == null || (Trlv.aziendeattivita.TipoPaghe != "P" && Trlv.aziendeattivita.TipoPaghe != "E" && Trlv.aziendeattivita.TipoPaghe != "T")
                                            select new
                                            {
                                                Trlv.aziendeattivita.TipoPaghe,
                                                Variante = Trlv,
                                                Livello = Trlv.livelli.Codice,
                                                ComuneSede = Trlv.aziendeattivita.aziendesedi.anagrafica.ComuneLegale
                                            }).ToList(),
                                Annuali = Trl.rapportilavorodatiannuali.Where(z => z.Anno == model.GestioneSituazioneFerie.AnnoCorrente).FirstOrDefault(),
                                Cedolini = (from Tcedo in DNROC.cedolini
                                            where Tcedo.rapportilavorovarianti.IdRapportoLavoro == Trl.Id
                                            && Tcedo.cedolinitipi.MeseCompetenza >= mesecompetenzainizio
                                            && Tcedo.cedolinitipi.MeseCompetenza <= mesecompetenzafine
                                            select new
                                            {
                                                Variante = Tcedo.rapportilavorovarianti,
                                                Tcedo.CoefficienteFerie,
                                                Tcedo.CoefficientePermessi,
                                                Tcedo.FerieMese,
                                                Tcedo.PermessiMese
                                            }).ToList()
                            };
                foreach (var record in lista)
                {
                    if (record.Varianti.Count() == 0) continue;
                    // Only variants of the current activity that started by giorno count. A
                    // relationship with none under this activity gets no row.
                    var varvinc = record.Varianti.Where(w => w.Variante.IdAziendeAttivita == model.GestioneSituazioneFerie.AttivitaCorrente.Id && w.Variante.Decorrenza <= giorno).OrderByDescending(o => o.Variante.Decorrenza).FirstOrDefault();
                    if (varvinc != null)
                    {
                        model.Riga = record.Matricola.ToString() + " " + record.Nome;
                        // One row per relationship. The level shown is taken from the variant in
                        // force for that activity.
                        SituazioneAttivita r = ret.FirstOrDefault(z => z.IdRapporto == record.IdRapportoLavoro);
                        if (r == null)
                        {
                            r = new SituazioneAttivita();
                            r.IdRapporto = record.IdRapportoLavoro;
                            r.Matricola = record.Matricola;
                            r.Dipendente = record.Nome;
                            r.Livello = varvinc.Livello;
                            // Opening balances come from this year's annual row. Without one, they
                            // keep the SituazioneAttivita defaults.
                            if (record.Annuali != null)
                            {
                                r.ResiduoFerie = record.Annuali.FerieResidue.ToDecimal();
                                r.ResiduoPermessi = record.Annuali.PermessiResidui.ToDecimal();
                            }
                            ret.Add(r);
                        }
                        // Each payslip in range adds its accrual and subtracts what was taken,
                        // including payslips issued under other activities' variants. Example:
                        // residue 10, coefficient 2, taken 1 gives 11.
                        foreach (var Rcedo in record.Cedolini)
                        {
                            r.ResiduoFerie += Rcedo.CoefficienteFerie.ToDecimal();
                            r.ResiduoFerie -= Rcedo.FerieMese.ToDecimal();
                            r.ResiduoPermessi += Rcedo.CoefficientePermessi.ToDecimal();
                            r.ResiduoPermessi -= Rcedo.PermessiMese.ToDecimal();
                        }
                    }
                }
            }
            return ret;
        }
        /// <summary>
        /// Public entry point. It only forwards to the private builder, which carries all the
        /// logic.
        /// </summary>
        public ObservableCollection<SituazioneFerie.Model.SituazioneFerie> GetSituazioneFerie(GestioneSituazioneFerie gestioneSituazioneFerie, SituazioneFerie.VVModel.SituazioneFerieVVM model)
        {
            return SituazioneFerie(gestioneSituazioneFerie, model);
        }
        /// <summary>
        /// Holds the values of the relationship being processed in one iteration of the main loop:
        /// its identity, maturation types, the variant in force and the two minimum rates from
        /// CalcolaMinimi.
        /// </summary>
        private class Record
        {
            public int IdRapportoLavoro { get; set; }
            public int Matricola { get; set; }
            public string TipoPaghe { get; set; }
            public int IdRapportoLavoroVarianti { get; set; }
            public DateTime DataAssunzione { get; set; }
            public string Nome { get; set; }
            public string TipoMaturazioneFerie { get; set; }
            public string TipoMaturazionePermessi { get; set; }
            public decimal RetribuzioneOraria { get; set; }
            public decimal RetribuzioneGiornaliera { get; set; }
        }
    }
}
