/*
 * Runs the year-end rollover of employment relationships for one company. For each relationship it
 * builds the next year's annual-data row from last year's row plus this year's payslips, revalues
 * the TFR accrual balances and computes the substitute tax on that revaluation. Three values are
 * shared across all relationships: imposta (the company-level substitute tax), pdr (the treasury
 * substitute tax) and dicitrib (the treasury tax per entity). All work goes through a single
 * LibreriaDBContext in a fixed order: the annual rows are saved first, then the tax rows under
 * codes 1713 or 1629, then the Aggiornatributo calls, and last the PF30 integrations. A log of the
 * steps taken is returned as a string.
 */
using ChiusureAnnuali.Model;
using ChiusureAnnuali.VVModel;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaPaghe;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;

namespace ChiusureAnnuali.DataAccess
{
    public partial class ChiusureAnnualiProvider
    {
        /// <summary>
        /// Entry point of the rollover for company idazienda, closing year annocorrente into
        /// annocorrente + 1. model.Messaggio is overwritten with each relationship's name as it is
        /// processed. The returned string is the concatenated log lines, or empty if nothing was
        /// written.
        /// </summary>
        internal string ChiusuraRapporto(int idazienda, int annocorrente, ChiusureAnnualiVVM model)
        {
            // qb is compared with PercentualePartTime to split part-time from full-time payslips.
            // qc is the one-month step and threshold for seniority months. qd caps
            // MesiQuattordicesima at 12.
            int qb = 100;
            int qc = 1;
            int qd = 12;

            // qe flips the sign of payslip treasury tax before it is booked into dicitrib.
            int qe = -1;

            // Provides CoefficientiRivalutazione, which is indexed below by meserivalutazione
            // (values 1 to 12).
            DatiVariabili dativariabili = new DatiVariabili(annocorrente, 12);

            // Year fields on the annual rows are short, so both years are narrowed once here and
            // reused in every comparison.
            short annovecchio;
            short annonuovo;
            annovecchio = (short)annocorrente;
            annonuovo = (short)(annovecchio + 1);
            string risultato = String.Empty;
            // imposta and pdr accumulate over every relationship and are only turned into tax rows
            // after the main loop.
            decimal imposta = 0;
            decimal pdr = 0;
            // Keyed by IdAziendeEnti; the amounts collected here become the PF30 integrations at
            // the end.
            Dictionary<int, decimal> dicitrib = new Dictionary<int, decimal>();

            using (var dbContext = new LibreriaDBContext())
            {
                // SetCommandTimeout takes seconds, so each command may run for up to five minutes
                // on large companies.
                dbContext.Database.SetCommandTimeout(300);

                ObservableCollection<Model.Rapportilavorodatiannuali> lista = new ObservableCollection<Model.Rapportilavorodatiannuali>();

                // Loads every relationship of the company with its annual rows, variants, personal
                // record and each variant's activity. AsSplitQuery makes EF Core fetch these
                // collections in separate SQL queries instead of one wide join.
                var xy = dbContext.rapportilavoro
                    .Join(dbContext.aziende, rapportilavoro => rapportilavoro.IdAzienda, aziende => aziende.Id, (rapportilavoro, aziende) => new { rapportilavoro = rapportilavoro, aziende = aziende })
                    .Where(x => x.aziende.Id == idazienda)
                    .Select(o => new
                    {
                        Id = o.rapportilavoro.Id,
                        IdAzienda = o.rapportilavoro.IdAzienda,
                        DataLicenziamento = o.rapportilavoro.DataLicenziamento,
                        Stato = o.rapportilavoro.Stato,
                        ProgressivoAssunzione = o.rapportilavoro.ProgressivoAssunzione,
                        rapportilavorodatiannuali = o.rapportilavoro.rapportilavorodatiannuali,
                        rapportilavorovarianti = o.rapportilavoro.rapportilavorovarianti,
                        anagrafica = o.rapportilavoro.anagrafica,
                        dativarianti = o.rapportilavoro.rapportilavorovarianti.Select(p => new { rapportilavorovarianti = p, aziendeattivita = p.aziendeattivita })
                    }).AsSplitQuery()
                    .ToList();

                // Company entity, used as owner of new tax rows and for its annual data at the
                // end.
                aziende aziendaelab = dbContext.aziende.FirstOrDefault(x => x.Id == idazienda);

                foreach (var rapporto in xy)
                {
                    model.Messaggio = rapporto.anagrafica.RagionprineVane;

                    List<Anticipazioni> anticipazioni = new List<Anticipazioni>();
                    List<Anticipazioni> anticipazioni2 = new List<Anticipazioni>();

                    // AnticipoTFR is true when the relationship has a dismissal date on or before
                    // 31 December of the closing year. A null DataLicenziamento compares as false,
                    // so active relationships keep it false.
                    bool AnticipoTFR = false;

                    if (rapporto.DataLicenziamento <= new DateTime(annocorrente, 12, 31))
                        AnticipoTFR = true;

                    // Dismissed relationships for which CheckTfrErogato returns true skip the
                    // rollover and only contribute their payslip substitute tax in the else
                    // branch. Every other relationship gets a new annual row.
                    if (!AnticipoTFR || (AnticipoTFR && !CheckTfrErogato(rapporto.Id, annocorrente)))
                    {
                        var datiannuali = new Model.Rapportilavorodatiannuali();
                        var oldDatiannuali = new Model.Rapportilavorodatiannuali();

                        // da is last year's row; when present it seeds the new row, otherwise the
                        // new row starts empty and only gets the relationship id.
                        var da = rapporto.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == annovecchio);
                        if (da != null)
                        {
                            GestioneDB.CopiaProprieta(da, datiannuali);
                            // oldDatiannuali is a snapshot of last year's balances taken before
                            // the payslip sums are added. The revaluation below is therefore based
                            // on the opening balances. When da is null it stays a blank instance,
                            // and all revaluations become zero.
                            oldDatiannuali = datiannuali.Clone() as Model.Rapportilavorodatiannuali;
                            // Id is reset so the copy is inserted as a new row, and the
                            // previous-year surcharge, advance and bonus instalment fields are
                            // cleared because they are recomputed from this year's payslips.
                            datiannuali.Id = 0;
                            datiannuali.AddizionaleRegionaleAnnoPrecedente = null;
                            datiannuali.RateAddizionaleRegionaleAnnoPrecedente = null;
                            datiannuali.AddizionaleComunaleAnnoPrecedente = null;
                            datiannuali.RateAddizionaleComunaleAnnoPrecedente = null;
                            datiannuali.AccontoAddizionaleComunale = null;
                            datiannuali.RateAccontoAddizionaleComunale = null;
                            datiannuali.BonusDL32020AnnoPrecedente = null;
                            datiannuali.RateBonusDL32020AnnoPrecedente = null;
                        }
                        else
                        {
                            datiannuali.IdRapportoLavoro = rapporto.Id;
                        }

                        datiannuali.Anno = annonuovo;
                        // If a row for the new year already exists, its Id is reused so that
                        // rerunning the closure updates that row instead of adding a duplicate.
                        if (rapporto.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == annonuovo) != null)
                            datiannuali.Id = rapporto.rapportilavorodatiannuali.First(x => x.Anno == annonuovo).Id;

                        // Shifts last year's taxable into the two-years-back slot;
                        // ImponibileAnnoPrecedente is then rebuilt from this year's payslip
                        // footers.
                        datiannuali.Imponibile2AnniPrecedenti = datiannuali.ImponibileAnnoPrecedente;
                        datiannuali.ImponibileAnnoPrecedente = null;

                        bool bTFRStranieri = false;
                        // bTFRStranieri becomes true if any variant's activity has TipoPaghe "P".
                        // In that case the company-accrual revaluation below is skipped.
                        foreach (var variante in rapporto.dativarianti)
                        {
                            if (variante.aziendeattivita.TipoPaghe == "P")
                                bTFRStranieri = true;

                            // Fetches this year's payslips for the variant. MeseCompetenza packs
                            // year and month, for example 202403, so dividing by 100 gives 2024
                            // and taking it modulo 100 gives month 3.
                            var cedioliniX = dbContext.cedolini.Where(cedolini =>
                                        cedolini.IdRapportoLavoroVarianti == variante.rapportilavorovarianti.Id &&
                                        cedolini.cedolinitipi.MeseCompetenza / 100 == annocorrente).Select(Tcedolini => new
                                        {
                                            CoefficienteFerie = Tcedolini.CoefficienteFerie,
                                            FerieMese = Tcedolini.FerieMese,
                                            CoefficientePermessi = Tcedolini.CoefficientePermessi,
                                            CoefficienteMeseAnzianita = Tcedolini.CoefficienteMeseAnzianita,
                                            PercentualePartTime = Tcedolini.PercentualePartTime,
                                            CoefficienteMensilita = Tcedolini.CoefficienteMensilita,
                                            PermessiMese = Tcedolini.PermessiMese,
                                            QuattordicesimaMese = Tcedolini.QuattordicesimaMese,
                                            cedolinipiedeX = Tcedolini.cedolinipiede,
                                            cedolinitipiX = Tcedolini.cedolinitipi,
                                            cedolinitfr = Tcedolini.cedolinitfr
                                        }).ToList();

                            foreach (var cedioliniY in cedioliniX)
                            {
                                // Leave and permit balances grow by each payslip's accrual
                                // coefficient and shrink by what was used that month.
                                datiannuali.FerieResidue = datiannuali.FerieResidue.AggiungiValore((decimal?)cedioliniY.CoefficienteFerie);
                                datiannuali.FerieResidue = datiannuali.FerieResidue.SottraiValore((decimal?)cedioliniY.FerieMese);
                                datiannuali.PermessiResidui = datiannuali.PermessiResidui.AggiungiValore((decimal?)cedioliniY.CoefficientePermessi);
                                datiannuali.PermessiResidui = datiannuali.PermessiResidui.SottraiValore((decimal?)cedioliniY.PermessiMese);
                                // Months with a zero or null seniority coefficient do not count
                                // toward any seniority total.
                                if (!FunzioniNumeriche.IsNullOrZero(cedioliniY.CoefficienteMeseAnzianita))
                                {
                                    // Part-time payslips add their coefficient to the useful
                                    // months and one whole month to the part-time month count.
                                    // Full-time payslips add the coefficient only when it is above
                                    // 1, and otherwise add exactly 1.
                                    if (cedioliniY.PercentualePartTime != qb)
                                    {
                                        datiannuali.MesiAnzianita2001TempoParzialeUtili = datiannuali.MesiAnzianita2001TempoParzialeUtili.AggiungiValore((decimal?)cedioliniY.CoefficienteMeseAnzianita);
                                        datiannuali.MesiAnzianita2001TempoParziale = datiannuali.MesiAnzianita2001TempoParziale.AggiungiValore((decimal?)qc);
                                    }
                                    else
                                    {
                                        if (cedioliniY.CoefficienteMeseAnzianita > qc)
                                        {
                                            datiannuali.MesiAnzianita2001TempoPieno = datiannuali.MesiAnzianita2001TempoPieno.AggiungiValore((int?)cedioliniY.CoefficienteMeseAnzianita);
                                        }
                                        else
                                        {
                                            datiannuali.MesiAnzianita2001TempoPieno = datiannuali.MesiAnzianita2001TempoPieno.AggiungiValore(1);
                                        }
                                    }
                                }
                                // The cap of 12 is applied after adding and before subtracting the
                                // month's paid share. Example: 11.5 + 1 = 12.5 is capped to 12,
                                // then 0 paid leaves 12.
                                datiannuali.MesiQuattordicesima = datiannuali.MesiQuattordicesima.AggiungiValore((decimal?)cedioliniY.CoefficienteMensilita);
                                if (!FunzioniNumeriche.IsNullOrZero((decimal?)datiannuali.MesiQuattordicesima) && datiannuali.MesiQuattordicesima > qd)
                                    datiannuali.MesiQuattordicesima = qd;
                                datiannuali.MesiQuattordicesima = datiannuali.MesiQuattordicesima.SottraiValore((decimal?)cedioliniY.QuattordicesimaMese);


                                // Only the first footer of a payslip is read; payslips without a
                                // footer contribute nothing to the TFR, taxable or surcharge
                                // fields.
                                if (cedioliniY.cedolinipiedeX.Count() != 0)
                                {
                                    var piede = cedioliniY.cedolinipiedeX.First();
                                    datiannuali.ImponibileAnnoPrecedente = datiannuali.ImponibileAnnoPrecedente.AggiungiValore(cedioliniY.cedolinipiedeX.First().ImponibileFiscale);
                                    datiannuali.AnticipiTfr = datiannuali.AnticipiTfr.AggiungiValore(piede.AnticipiTfr);
                                    // Months with a TFR advance are recorded with their amount.
                                    // Since 2021 these records drive CalcoloRivalutazione instead
                                    // of the flat coefficient. anticipazioni2 keeps the matching
                                    // treasury recoveries.
                                    if (!FunzioniNumeriche.IsNullOrZero(piede.AnticipiTfr))
                                    {
                                        anticipazioni.Add(new Anticipazioni { Mese = cedioliniY.cedolinitipiX.MeseCompetenza % 100, Importo = (decimal)piede.AnticipiTfr });
                                        if (!FunzioniNumeriche.IsNullOrZero(piede.QuotaRecuperataTesoreria))
                                            anticipazioni2.Add(new Anticipazioni { Mese = cedioliniY.cedolinitipiX.MeseCompetenza % 100, Importo = (decimal)piede.QuotaRecuperataTesoreria });
                                    }
                                    datiannuali.RitenuteAnticipiTfr = datiannuali.RitenuteAnticipiTfr.AggiungiValore(piede.RitenuteAnticipiTfr);
                                    datiannuali.AccontiTfr = datiannuali.AccontiTfr.AggiungiValore(piede.AccontiTfr);
                                    datiannuali.RitenuteAccontiTfr = datiannuali.RitenuteAccontiTfr.AggiungiValore(piede.RitenuteAccontiTfr);
                                    // Company accrual is net of the IVS contribution, the advances
                                    // and the payments on account taken in the same month.
                                    datiannuali.AccantonamentoAzienda = datiannuali.AccantonamentoAzienda.AggiungiValore(piede.AccantonamentoTfrAzienda);
                                    datiannuali.AccantonamentoAzienda = datiannuali.AccantonamentoAzienda.SottraiValore(piede.ContributoIvsTfrAzienda);
                                    datiannuali.AccantonamentoAzienda = datiannuali.AccantonamentoAzienda.SottraiValore(piede.AnticipiTfr);
                                    datiannuali.AccantonamentoAzienda = datiannuali.AccantonamentoAzienda.SottraiValore(piede.AccontiTfr);
                                    datiannuali.AccantonamentoTesoreria = datiannuali.AccantonamentoTesoreria.AggiungiValore(piede.AccantonamentoTfrTesoreria);
                                    datiannuali.AccantonamentoTesoreria = datiannuali.AccantonamentoTesoreria.AggiungiValore(piede.ArretratiTesoreria);
                                    datiannuali.AccantonamentoTesoreria = datiannuali.AccantonamentoTesoreria.SottraiValore(piede.RecuperoTesoreria);
                                    datiannuali.AccantonamentoTesoreria = datiannuali.AccantonamentoTesoreria.SottraiValore(piede.QuotaRecuperataTesoreria);
                                    datiannuali.AccantonamentoSolidarieta = datiannuali.AccantonamentoSolidarieta.AggiungiValore(piede.AccantonamentoTfrSolidarieta);
                                    datiannuali.AccantonamentoSolidarieta = datiannuali.AccantonamentoSolidarieta.SottraiValore(piede.RecuperoTfrSolidarieta);
                                    datiannuali.AccantonamentoFondi = datiannuali.AccantonamentoFondi.AggiungiValore(piede.AccantonamentoTfrFondo);
                                    datiannuali.AccantonamentoFondi = datiannuali.AccantonamentoFondi.SottraiValore(piede.ContributoIvsTfrFondo);
                                    // Surcharge amounts are overwritten, not summed, so the last
                                    // payslip in the query order with a non-zero value sets them,
                                    // together with a fixed instalment count.
                                    if (!FunzioniNumeriche.IsNullOrZero(piede.ImpostaRegionaleDovuta))
                                    {
                                        datiannuali.AddizionaleRegionaleAnnoPrecedente = piede.ImpostaRegionaleDovuta;
                                        datiannuali.RateAddizionaleRegionaleAnnoPrecedente = 11;
                                    }
                                    if (!FunzioniNumeriche.IsNullOrZero(piede.ImpostaComunaleDovuta))
                                    {
                                        datiannuali.AddizionaleComunaleAnnoPrecedente = piede.ImpostaComunaleDovuta;
                                        datiannuali.RateAddizionaleComunaleAnnoPrecedente = 11;
                                    }
                                    // Payslips of type "D" never set the bonus carried into next
                                    // year.
                                    if (!FunzioniNumeriche.IsNullOrZero(piede.BonusDL32020Dovuto) && cedioliniY.cedolinitipiX.Tipo != "D")
                                    {
                                        datiannuali.BonusDL32020AnnoPrecedente = piede.BonusDL32020Dovuto;
                                        datiannuali.RateBonusDL32020AnnoPrecedente = 7;
                                    }
                                    // Substitute tax already computed on the payslip is added to
                                    // imposta. It is also written to last year's row, which
                                    // belongs to the entities loaded with xy and is saved by the
                                    // SaveChanges after the loop. CalcoloAccontoImpostaSostitutiva
                                    // then recomputes its advance.
                                    var cedolinit = cedioliniY.cedolinitfr.FirstOrDefault();
                                    if (cedolinit != null && !FunzioniNumeriche.IsNullOrZero(cedolinit.ImpostaSostitutiva))
                                    {
                                        imposta += (decimal)cedolinit.ImpostaSostitutiva;
                                        var dava = rapporto.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == annovecchio);
                                        if (dava != null)
                                        {
                                            dava.ImpostaSostitutivaSaldo = cedolinit.ImpostaSostitutiva;
                                            CalcoloAccontoImpostaSostitutiva(dava);
                                        }
                                    }

                                    if (!FunzioniNumeriche.IsNullOrZero(piede.ImpostaSostitutivaTesoreria))
                                    {
                                        // Treasury tax withheld on payslips lowers what is owed.
                                        // It is booked per entity of type 1215 with bridator sign
                                        // flipped by qe.
                                        pdr = pdr - (FunzioniNumeriche.ToDecimal(piede.ImpostaSostitutivaTesoreria));
                                        // Finds the entity with TipoEnte 1215 linked to the
                                        // variant's activity. When none exists, idQ is null and
                                        // the amount only changes pdr, not dicitrib.
                                        var idQ = dbContext.aziendeattivitaenti.Join(dbContext.aziendeattivita, aziendeattivitaenti => aziendeattivitaenti.IdAttivita, aziendeattivita => aziendeattivita.Id, (aziendeattivitaenti, aziendeattivita) => new { aziendeattivitaenti = aziendeattivitaenti, aziendeattivita = aziendeattivita })
                                        .Where(x => x.aziendeattivita.Id == variante.aziendeattivita.Id && x.aziendeattivitaenti.aziendeenti.TipoEnte == 1215)
                                        .Select(o => o.aziendeattivitaenti.IdAziendeEnti).FirstOrDefault();

                                        if (idQ != null)
                                            Aggiungiimpostasostitutivatesoreria(dicitrib, (int)idQ, piede.ImpostaSostitutivaTesoreria * qe);
                                    }

                                    if (cedolinit != null)
                                    {
                                        // When TFR was paid out on this payslip, the company
                                        // accrual is reduced by it, the current-year advances are
                                        // added back, and the result is floored at 0.
                                        if (!FunzioniNumeriche.IsNullOrZero(cedolinit.TfrErogato))
                                        {
                                            datiannuali.AccantonamentoAzienda = datiannuali.AccantonamentoAzienda.SottraiValore(cedolinit.TfrErogato);
                                            datiannuali.AccantonamentoAzienda = datiannuali.AccantonamentoAzienda.AggiungiValore(cedolinit.AnticipiAnnoCorrente);
                                            if (datiannuali.AccantonamentoAzienda < 0)
                                                datiannuali.AccantonamentoAzienda = 0;
                                        }
                                    }
                                }
                            }
                        }

                        // Repeats the 12-month cap on the final total after all variants and
                        // payslips.
                        if (datiannuali.MesiQuattordicesima != null && datiannuali.MesiQuattordicesima > qd)
                            datiannuali.MesiQuattordicesima = qd;

                        // appoggioaliconda, appoggioaliconda2 and appoggiorivalutazioneT hold
                        // gross revaluations of the company, treasury and solidarity balances.
                        // ontbr and ontbr2 hold the tax on the first two. All stay 0 when no
                        // branch below applies.
                        decimal appoggioaliconda = 0;
                        decimal ontbr = 0;
                        decimal appoggiorivalutazioneT = 0;
                        decimal appoggioaliconda2 = 0;
                        decimal ontbr2 = 0;

                        // Tax rate on revaluation: 0.17 from 2015 onward, 0.11 for earlier years.
                        decimal aliquotarate = (decimal)0.17;
                        if (annocorrente < 2015)
                            aliquotarate = (decimal)0.11;

                        // Because && binds tighter than ||, this reads as: either not dismissed,
                        // or dismissed with Stato "T" within the closing year. Dismissals from
                        // earlier years, or with another Stato, go to the else branch.
                        if (AnticipoTFR == true && rapporto.Stato == "T" && !FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) && ((DateTime)(rapporto.DataLicenziamento)).Year == annocorrente || AnticipoTFR == false)
                        {
                            // Determino i mesi interi di rivalutazione per le TFR non liquidate

                            int meserivalutazione = 12;
                            // A dismissal before the 15th does not count its own month. Example:
                            // 10 March gives 2 months, 20 March gives 3; active relationships use
                            // all 12.
                            if (rapporto.Stato == "T" && rapporto.DataLicenziamento != null)
                            {
                                meserivalutazione = ((DateTime)(rapporto.DataLicenziamento)).Month;
                                if (((DateTime)(rapporto.DataLicenziamento)).Day < 15)
                                    meserivalutazione--;
                            }
                            // Fine determino mesi di rivalutazione

                            if (meserivalutazione > 0)
                            {
                                // Without CalcoloRivalutazione the gross revaluation is balance ×
                                // (coefficient − 1). Example: 10,000.00 with coefficient 1.02
                                // gives 200.00, and at 0.17 the tax ontbr is 34.00. The tax is
                                // added to imposta and overwrites the saldo set on last year's row
                                // from payslips.
                                if (!FunzioniNumeriche.IsNullOrZero((decimal?)oldDatiannuali.AccantonamentoAzienda) && bTFRStranieri == false)
                                {
                                    if (annocorrente >= 2021 && anticipazioni.Count() != 0)
                                        appoggioaliconda = CalcoloRivalutazione((decimal)oldDatiannuali.AccantonamentoAzienda, dativariabili, anticipazioni, meserivalutazione);
                                    else
                                        appoggioaliconda = Math.Round((decimal)oldDatiannuali.AccantonamentoAzienda * (dativariabili.CoefficientiRivalutazione[meserivalutazione] - 1), 2);
                                    ontbr = Math.Round(appoggioaliconda * aliquotarate, 2);
                                    imposta += ontbr;
                                    var dava = rapporto.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == annovecchio);
                                    if (dava != null)
                                    {
                                        dava.ImpostaSostitutivaSaldo = ontbr;
                                        CalcoloAccontoImpostaSostitutiva(dava);
                                    }
                                }

                                // Treasury revaluation tax is added to pdr and booked in dicitrib,
                                // unlike the company-accrual tax, which goes to imposta.
                                if (!FunzioniNumeriche.IsNullOrZero((decimal?)oldDatiannuali.AccantonamentoTesoreria))
                                {
                                    if (annocorrente >= 2021 && anticipazioni2.Count() != 0)
                                        appoggioaliconda2 = CalcoloRivalutazione((decimal)oldDatiannuali.AccantonamentoTesoreria, dativariabili, anticipazioni2, meserivalutazione);
                                    else
                                        appoggioaliconda2 = Math.Round((decimal)oldDatiannuali.AccantonamentoTesoreria * (dativariabili.CoefficientiRivalutazione[meserivalutazione] - 1), 2);
                                    ontbr2 = Math.Round(appoggioaliconda2 * aliquotarate, 2);
                                    pdr = pdr + ontbr2;
                                    // The entity is looked up through the first variant's
                                    // activity, not through the variant whose payslips produced
                                    // the balance.
                                    var idQ = dbContext.aziendeattivitaenti.Join(dbContext.aziendeattivita, aziendeattivitaenti => aziendeattivitaenti.IdAttivita, aziendeattivita => aziendeattivita.Id, (aziendeattivitaenti, aziendeattivita) => new { aziendeattivitaenti = aziendeattivitaenti, aziendeattivita = aziendeattivita })
                                            .Where(x => x.aziendeattivita.Id == rapporto.dativarianti.First().aziendeattivita.Id && x.aziendeattivitaenti.aziendeenti.TipoEnte == 1215)
                                            .Select(o => o.aziendeattivitaenti.IdAziendeEnti).FirstOrDefault();

                                    if (idQ != null)
                                    {
                                        Aggiungiimpostasostitutivatesoreria(dicitrib, (int)idQ, ontbr2);
                                        // Console trace of progressive number, net treasury
                                        // revaluation and its tax.
                                        Console.WriteLine(rapporto.ProgressivoAssunzione + "-" + (appoggioaliconda2 - ontbr2) + "-" + ontbr2);
                                    }
                                }

                                // Solidarity balance is revalued with the plain coefficient and no
                                // tax is taken from it.
                                if (!FunzioniNumeriche.IsNullOrZero((decimal?)oldDatiannuali.AccantonamentoSolidarieta))
                                {
                                    appoggiorivalutazioneT = Math.Round((decimal)oldDatiannuali.AccantonamentoSolidarieta * (dativariabili.CoefficientiRivalutazione[meserivalutazione] - 1), 2);
                                }
                            }
                        }
                        else
                        {
                            // Only reached with AnticipoTFR true, so DataLicenziamento is non-null
                            // here. Dismissals from earlier years get no revaluation at all.
                            if (((DateTime)(rapporto.DataLicenziamento)).Year == annocorrente)
                            {
                                int meserivalutazione = ((DateTime)(rapporto.DataLicenziamento)).Month;
                                if (((DateTime)(rapporto.DataLicenziamento)).Day < 15)
                                    meserivalutazione--;

                                if (meserivalutazione > 0)
                                {
                                    if (!FunzioniNumeriche.IsNullOrZero((decimal?)oldDatiannuali.AccantonamentoAzienda) && bTFRStranieri == false)
                                    {
                                        if (annocorrente >= 2021 && anticipazioni.Count() != 0)
                                            appoggioaliconda = CalcoloRivalutazione((decimal)oldDatiannuali.AccantonamentoAzienda, dativariabili, anticipazioni, meserivalutazione);
                                        else
                                            appoggioaliconda = Math.Round((decimal)oldDatiannuali.AccantonamentoAzienda * (dativariabili.CoefficientiRivalutazione[meserivalutazione] - 1), 2);
                                    }

                                    if (!FunzioniNumeriche.IsNullOrZero((decimal?)oldDatiannuali.AccantonamentoTesoreria))
                                    {
                                        if (annocorrente >= 2021 && anticipazioni2.Count() != 0)
                                            appoggioaliconda2 = CalcoloRivalutazione((decimal)oldDatiannuali.AccantonamentoTesoreria, dativariabili, anticipazioni2, meserivalutazione);
                                        else
                                            appoggioaliconda2 = Math.Round((decimal)oldDatiannuali.AccantonamentoTesoreria * (dativariabili.CoefficientiRivalutazione[meserivalutazione] - 1), 2);
                                    }

                                    if (!FunzioniNumeriche.IsNullOrZero((decimal?)oldDatiannuali.AccantonamentoSolidarieta))
                                    {
                                        appoggiorivalutazioneT = Math.Round((decimal)oldDatiannuali.AccantonamentoSolidarieta * (dativariabili.CoefficientiRivalutazione[meserivalutazione] - 1), 2);
                                    }

                                    // In this branch only the company-accrual tax reaches imposta.
                                    // ontbr2 is computed and netted from the treasury balance
                                    // below but is not added to pdr or dicitrib.
                                    ontbr = Math.Round(appoggioaliconda * aliquotarate, 2);
                                    ontbr2 = Math.Round(appoggioaliconda2 * aliquotarate, 2);
                                    imposta += ontbr;



                                }
                            }

                        }


                        // Balances grow by the net revaluation, gross minus tax. Continuing the
                        // example above, 200.00 − 34.00 adds 166.00 to AccantonamentoAzienda and
                        // to RivalutazioniNetteAssoggettate.
                        datiannuali.AccantonamentoAzienda = datiannuali.AccantonamentoAzienda.AggiungiValore(appoggioaliconda - ontbr);
                        datiannuali.AccantonamentoTesoreria = datiannuali.AccantonamentoTesoreria.AggiungiValore(appoggioaliconda2 - ontbr2);
                        datiannuali.AccantonamentoSolidarieta = datiannuali.AccantonamentoSolidarieta.AggiungiValore(appoggiorivalutazioneT);
                        datiannuali.RivalutazioniNetteAssoggettate = datiannuali.RivalutazioniNetteAssoggettate.AggiungiValore(appoggioaliconda - ontbr);


                        #region velemento per inserire acconto addizionale comunale calcolato sul comune di lavoro

                        // Runs only when this year's payslips set a municipal surcharge and
                        // produced a taxable amount.
                        if (!FunzioniNumeriche.IsNullOrZero(datiannuali.AddizionaleComunaleAnnoPrecedente) &&
                            !FunzioniNumeriche.IsNullOrZero(datiannuali.ImponibileAnnoPrecedente))
                        {
                            // Starts from the current ComuneLegale and switches to the history
                            // record with the earliest DataFineValidita after 31 December of the
                            // closing year, when that record has a municipality.
                            var comunelavoro = rapporto.anagrafica.ComuneLegale;
                            var dtriferimentoprorogato = new DateTime(annocorrente, 12, 31);
                            var storico = rapporto.anagrafica.anagraficastorico.Where(x => x.DataFineValidita > dtriferimentoprorogato).OrderBy(o => o.DataFineValidita).FirstOrDefault();
                            if (storico != null && !string.IsNullOrEmpty(storico.ComuneLegale))
                                comunelavoro = storico.ComuneLegale;

                            // The advance is 30% of the municipal tax on this year's taxable,
                            // rounded to cents. Example: 250.00 gives 75.00. Amounts of 0.09 or
                            // less are not set.
                            var val = CalcoloImposte.ImpostaComunale(annocorrente, comunelavoro, (decimal)datiannuali.ImponibileAnnoPrecedente);
                            val = Math.Round(val * (decimal)0.3, 2);
                            if (val > (decimal)0.09)
                            {
                                datiannuali.AccontoAddizionaleComunale = val;
                                datiannuali.RateAccontoAddizionaleComunale = 9;
                            }
                        }

                        #endregion

                        // Rows are only collected here; nothing is written to the database until
                        // the loop over all relationships ends.
                        lista.Add(datiannuali);

                        risultato += "   Aggiornamento dati annuali rapporto lavoro dipendente " +
                            rapporto.anagrafica.RagionprineVane + Environment.NewLine;
                    }
                    else
                    {
                        // Skipped relationships still add the substitute tax from their payslips
                        // to the company total. Payslips are read without tracking because nothing
                        // is changed on them.
                        foreach (var variante in rapporto.rapportilavorovarianti)
                        {
                            var varx = dbContext.cedolini.Include(x => x.cedolinitfr)
                                .Join(dbContext.cedolinitipi, Tced => Tced.IdCedoliniTipi, Tcedolinitipi => Tcedolinitipi.Id, (Tced, Tcedolinitipi) => new { Tced = Tced, Tcedolinitipi = Tcedolinitipi })
                                .Where(x => x.Tced.IdRapportoLavoroVarianti == variante.Id &&
                                    x.Tcedolinitipi.MeseCompetenza / 100 == annocorrente)
                                .Select(o => o.Tced).AsNoTracking().ToList();

                            foreach (var ced in varx)
                            {
                                var tfr = ced.cedolinitfr.FirstOrDefault();
                                if (tfr != null && !FunzioniNumeriche.IsNullOrZero(tfr.ImpostaSostitutiva))
                                {
                                    imposta += (decimal)tfr.ImpostaSostitutiva;
                                }
                            }
                        }
                    }
                }

                // Each collected row is mapped onto the tracked entity with the same Id. A row
                // with Id 0, or with an Id not found, gets a fresh entity, which is added only if
                // its Id is still 0 after the copy.
                foreach (Model.Rapportilavorodatiannuali appoggio in lista)
                {
                    var dalistacheck = dbContext.rapportilavorodatiannuali.FirstOrDefault(x => x.Id == appoggio.Id) ?? new Libreria.Model.rapportilavorodatiannuali();

                    GestioneDB.CopiaProprieta(appoggio, dalistacheck);

                    if (dalistacheck.Id == 0)
                        dbContext.rapportilavorodatiannuali.Add(dalistacheck);
                }


                // Writes the new and updated annual rows and the changes made to last year's rows
                // in one call, before any tax rows are touched.
                dbContext.SaveChanges();


                if (imposta != 0)
                {
                    // aggiornamento del tributo presente nel cedente
                    var trib = dbContext.tributi.FirstOrDefault(x => x.IdAzienda == idazienda
                                        && x.Anno == annocorrente
                                        && x.Tipo == "E"
                                        && x.Mese == 11
                                        && x.Codice == "1712");
                    // Subtracts the amount already booked under code 1712 in November of the
                    // closing year. The sign of the result then picks the code: positive stays
                    // 1713, negative becomes 1629.
                    if (trib != null) imposta -= trib.Importo;

                    string contributo = "1713";
                    if (imposta < 0)
                        contributo = "1629";

                    // Reuses the January row of next year under the chosen code, or creates one
                    // with 12 instalments.
                    var tributo = dbContext.tributi.FirstOrDefault(x => x.IdAzienda == idazienda
                                        && x.Anno == annocorrente + 1
                                        && x.Tipo == "E"
                                        && x.Mese == 1
                                        && x.Codice == contributo);

                    if (tributo == null)
                        tributo = new tributi()
                        {
                            IdAzienda = aziendaelab.Id,
                            Anno = annocorrente + 1,
                            Mese = 1,
                            Codice = contributo,
                            Tipo = "E",
                            PeriodoDa = annocorrente.ToString(),
                            NumeroRate = 12,
                            Provenienza = "A"
                        };

                    // Example: imposta 500.00 against a 1712 row of 800.00 leaves −300.00, stored
                    // as 300.00 with TipoImporto "C" and no instalment count; a positive balance
                    // is stored as is with "D".
                    if (imposta < 0)
                    {
                        tributo.Importo = imposta * -1;
                        tributo.TipoImporto = "C";
                        tributo.NumeroRate = null;
                    }
                    else
                    {
                        tributo.Importo = imposta;
                        tributo.TipoImporto = "D";
                    }

                    if (tributo.Id == 0)
                    {
                        tributo.aziende = aziendaelab;
                        dbContext.tributi.Add(tributo);
                    }

                    dbContext.SaveChanges();
                    risultato += "   Aggiornamento imposta sostitutiva a saldo (1713)" + Environment.NewLine;
                }
                else
                {
                    // When the total tax is zero, the first leftover January row under either code
                    // from an earlier run is deleted.
                    var tributoAA = dbContext.tributi.FirstOrDefault(x => x.IdAzienda == idazienda
                                        && x.Anno == annocorrente + 1
                                        && x.Tipo == "E"
                                        && x.Mese == 1
                                        && (x.Codice == "1713" || x.Codice == "1629"));
                    if (tributoAA != null)
                    {
                        dbContext.tributi.Remove(tributoAA);
                        dbContext.SaveChanges();
                        risultato += "   Eliminazione imposta sostitutiva a saldo (1713/1629)" + Environment.NewLine;
                    }
                }

                // Aggiornatributo is then called for codes 1001, 1004 and 1012 of the company for
                // the closing year.
                Aggiornatributo(risultato, aziendaelab.Id, annocorrente, "1001");
                Aggiornatributo(risultato, aziendaelab.Id, annocorrente, "1004");
                Aggiornatributo(risultato, aziendaelab.Id, annocorrente, "1012");

                // pdr is the treasury revaluation tax minus the treasury tax already withheld on
                // payslips. dicitrib splits the same amounts per entity, and entries with key 0
                // are skipped.
                if (pdr != 0)
                {
                    foreach (var cxa in dicitrib.Where(x => x.Key != 0))
                    {
                        var iddziendeenti = cxa.Key;
                        decimal importo = cxa.Value;

                        // Finds or creates the PF30 integration for the entity covering January of
                        // next year only, then sets its amount; each entity is saved separately.
                        var tributo = dbContext.aziendeentiintegrazioni.FirstOrDefault(x => x.IdAziendeenti == iddziendeenti
                            && x.CodiceDM == "PF30"
                            && x.AnnoInizio == annocorrente + 1
                            && x.MeseInizio == 1);

                        if (tributo == null)
                        {
                            tributo = new Libreria.Model.aziendeentiintegrazioni();
                            tributo.IdAziendeenti = iddziendeenti;
                            tributo.CodiceDM = "PF30";
                            tributo.AnnoInizio = (short)(annocorrente + 1);
                            tributo.MeseInizio = (short)1;
                            tributo.AnnoFine = (short)(annocorrente + 1);
                            tributo.MeseFine = (short)1;
                            dbContext.aziendeentiintegrazioni.Add(tributo);
                        }
                        tributo.Importo = importo;
                        risultato += "   Aggiornamento imposta sostitutiva tesoreria a saldo (PF30)" + Environment.NewLine;

                        dbContext.SaveChanges();
                    }

                    // Aggiorno il campo dati annuali aziende
                    var dainserire = aziendaelab.aziendedatiannuali.FirstOrDefault(x => x.Anno == annocorrente);
                    // The company's annual row for the closing year receives the total pdr; if the
                    // company has no such row, nothing is stored there.
                    if (dainserire != null)
                    {
                        dainserire.ImpostaSostitutivaTesoreria = pdr;
                        dbContext.SaveChanges();
                        risultato += "   Aggiornamento imposta sostitutiva tesoreria a saldo (PF30)" + Environment.NewLine;
                    }

                }
            }

            // Log of performed updates, one line each.
            return risultato;
        }
    }
}
