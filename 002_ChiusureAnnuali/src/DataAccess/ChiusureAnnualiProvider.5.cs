/*
 * Checks whether the year-end substitute-tax totals already recorded for a company still match
 * what its payslips and revaluation rules give now. CheckImpostaSositutiva loads every work
 * relationship of the company in one split query, then queries payslips per variant through the
 * same context. For each relationship it adds the ImpostaSostitutiva from TFR rows and, for most
 * relationships, a revaluation tax computed from the stored company provision. The total, less any
 * month-11 code 1712 payment, is then compared with the next year's January tribute row, and a
 * warning string is returned on mismatch.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using ChiusureAnnuali.Model;

using ChiusureAnnuali.VVModel;
using Controlli;
using Libreria.DataContext;
using Libreria;
using Libreria.Model;

namespace ChiusureAnnuali.DataAccess
{
    public partial class ChiusureAnnualiProvider
    {
        internal string CheckImpostaSositutiva(int idazienda, int annocorrente, ChiusureAnnualiVVM model)
        {
            // Built for December of the current year; only its CoefficientiRivalutazione table is
            // read here, indexed by mesedaml, which the guards below keep between 1 and 12.
            LibreriaPaghe.DatiVariabili datiVariabili = new LibreriaPaghe.DatiVariabili((int)annocorrente, 12);
            short annovecchio;
            short annonuovo;
            // annonuovo is the year the closing opens, used only to stamp and match the new annual
            // row.
            annovecchio = (short)(annocorrente);
            annonuovo = (short)(annovecchio + (short)1);
            string messaggio = string.Empty;
            // Running total for the whole company across all relationships; both branches of the
            // loop add to it, and the check after the loop subtracts from it.
            decimal tfrsostitutivotot;
            tfrsostitutivotot = new decimal();
            Dictionary<int, decimal> Listacoefficenti = new Dictionary<int, decimal>();
            // One context serves the bulk load and every per-variant payslip query inside the
            // loop, so all reads stay on a single connection.
            using (var ctx = new LibreriaDBContext())
            {
                // The timeout is raised to 300 seconds because the query loads every relationship
                // together with bridator annual data, variants and personal data.
                ctx.Database.SetCommandTimeout(300);
                ObservableCollection<Rapportilavorodatiannuali> ListaDati = new ObservableCollection<Rapportilavorodatiannuali>();
                // AsNoTracking suits a read-only check, and AsSplitQuery loads the annual rows,
                // variants and activities in separate SQL statements instead of one wide join.
                var ListaRapporti = (from rapportilavoro in ctx.rapportilavoro
                                     join aziende in ctx.aziende
                                     on rapportilavoro.IdAzienda equals aziende.Id
                                     where aziende.Id == idazienda
                                     select new
                                     {
                                         rapportilavoro,
                                         aziende
                                     }
                    ).Select(p => new
                    {
                        p.rapportilavoro.Id,
                        p.rapportilavoro.IdAzienda,
                        p.rapportilavoro.DataLicenziamento,
                        p.rapportilavoro.Stato,
                        p.rapportilavoro.ProgressivoAssunzione,
                        p.rapportilavoro.rapportilavorodatiannuali,
                        p.rapportilavoro.rapportilavorovarianti,
                        p.rapportilavoro.anagrafica,
                        dativarianti = p.rapportilavoro.rapportilavorovarianti
                            .Select(t => new
                            {
                                rapportilavorovarianti = t,
                                aziendeattivita = t.aziendeattivita
                            })
                    }).AsNoTracking().AsSplitQuery().ToList();

                var AziendaRec = ctx.aziende.Where(p => p.Id == idazienda).FirstOrDefault();
                foreach (var datiRapporto in ListaRapporti)
                {
                    // Each relationship overwrites model.Messaggio with its RagionprineVane value,
                    // so after the loop it holds the last relationship processed.
                    model.Messaggio = datiRapporto.anagrafica.RagionprineVane;

                    List<Anticipazioni> AnticipazioniTfrNormale = new List<Anticipazioni>();
                    List<Anticipazioni> AnticipazioniTfrTesoreria = new List<Anticipazioni>();
                    bool licenziamento = false;
                    // A relationship counts as ended when its dismissal date falls on or before 31
                    // December of the current year, including dates in earlier years.
                    if (datiRapporto.DataLicenziamento != null && datiRapporto.DataLicenziamento <= new DateTime(annocorrente, 12, 31))
                        licenziamento = true;

                    // Relationships still open, or ended with a status other than "L" or "P", get
                    // the full treatment with revaluation; ended ones with "L" or "P" only
                    // contribute the tax already on their payslips.
                    if (licenziamento == false || (datiRapporto.Stato != "L" && datiRapporto.Stato != "P"))
                    {
                        Rapportilavorodatiannuali RapListaDati = new Rapportilavorodatiannuali();
                        Rapportilavorodatiannuali RapListaDatiAnnoPrec = new Rapportilavorodatiannuali();
                        // When no row exists for the current year, RapListaDatiAnnoPrec stays
                        // freshly constructed, and the revaluation checks below read its unset
                        // provision values.
                        var rapdatianno = datiRapporto.rapportilavorodatiannuali.FirstOrDefault(p => p.Anno == annocorrente);
                        if (rapdatianno != null)
                        {
                            GestioneDB.CopiaProprieta<rapportilavorodatiannuali, Rapportilavorodatiannuali>(rapdatianno, RapListaDati);
                            // The clone keeps the current-year provisions before the fields below
                            // are cleared on RapListaDati.
                            RapListaDatiAnnoPrec = RapListaDati.Clone() as Rapportilavorodatiannuali;
                            // Id 0 marks a new record for the following year, unless one for that
                            // year already exists, in which case bridator Id is reused below.
                            RapListaDati.Id = 0;
                            RapListaDati.AddizionaleRegionaleAnnoPrecedente = null;
                            RapListaDati.RateAddizionaleRegionaleAnnoPrecedente = null;
                            RapListaDati.AddizionaleComunaleAnnoPrecedente = null;
                            RapListaDati.RateAddizionaleComunaleAnnoPrecedente = null;
                            RapListaDati.AccontoAddizionaleComunale = null;
                            RapListaDati.RateAccontoAddizionaleComunale = null;
                            RapListaDati.BonusDL32020AnnoPrecedente = null;
                            RapListaDati.RateBonusDL32020AnnoPrecedente = null;
                        }
                        else
                        {
                            RapListaDati.IdRapportoLavoro = datiRapporto.Id;
                        }

                        RapListaDati.Anno = annonuovo;
                        // If the following year already has a row, its Id replaces the 0 so the
                        // same record is targeted.
                        if (datiRapporto.rapportilavorodatiannuali.FirstOrDefault(p => p.Anno == annonuovo) != null)
                        {
                            RapListaDati.Id = datiRapporto.rapportilavorodatiannuali.First(p => p.Anno == annonuovo).Id;
                        }

                        bool part_time_verticale = false;
                        foreach (var variante in datiRapporto.dativarianti)
                        {
                            // A single activity with TipoPaghe "P" among the variants is enough to
                            // skip the company-share revaluation for the whole relationship.
                            if (variante.aziendeattivita.TipoPaghe == "P")
                                part_time_verticale = true;

                            // MeseCompetenza is read as year times 100 plus month, so 202306 / 100
                            // gives 2023 and selects every payslip of that year.
                            var x = (from cedolini in ctx.cedolini
                                     where cedolini.IdRapportoLavoroVarianti == variante.rapportilavorovarianti.Id &&
                                         cedolini.cedolinitipi.MeseCompetenza / 100 == annocorrente
                                     select
                                     new
                                     {
                                         cedolini.cedolinipiede,
                                         cedolini.cedolinitfr,
                                         cedolini.cedolinitipi
                                     }).ToList();
                            foreach (var cedolini in x)
                            {
                                // Payslips without a footer add neither advances nor substitute
                                // tax in this branch; the ended-relationship branch further down
                                // has no such check.
                                if (cedolini.cedolinipiede.Count() != 0)
                                {
                                    var cd = cedolini.cedolinipiede.First();
                                    if (!FunzioniNumeriche.IsNullOrZero(cd.AnticipiTfr))
                                    {
                                        // The month is the last two digits, e.g. 202306 % 100
                                        // gives 6.
                                        AnticipazioniTfrNormale.Add(new Anticipazioni() { Mese = cedolini.cedolinitipi.MeseCompetenza % 100, Importo = cd.AnticipiTfr.Value });
                                    }

                                    var tfr = cedolini.cedolinitfr.FirstOrDefault();
                                    // Only the first TFR row of each payslip is read.
                                    if (tfr != null && !FunzioniNumeriche.IsNullOrZero(tfr.ImpostaSostitutiva))
                                        tfrsostitutivotot += tfr.ImpostaSostitutiva.Value;
                                }
                            }
                        }
                        decimal stipendoai31Tesoreria = 0;
                        decimal accantonamentiAzienda = 0;
                        decimal accantonamentiTesoreria = 0;
                        decimal accantonamentiSolidarieta = 0;
                        decimal stipendoai31 = 0;
                        // The rate applied to the revaluation amount is 0.17, or 0.11 for years
                        // before 2015.
                        decimal aliquotatfr = Convert.ToDecimal(0.17);
                        if ((int)annocorrente < 2015)
                            aliquotatfr = Convert.ToDecimal(0.11);

                        // For a relationship ended within the year, revaluation is only recomputed
                        // here when bridator status is "T" and it ended in this very year; other ended
                        // relationships fall to the else branch.
                        if (licenziamento == true ? (datiRapporto.Stato == "T" && !FunzioniNumeriche.IsNullOrZero(datiRapporto.DataLicenziamento) && datiRapporto.DataLicenziamento.Value.Year == annocorrente) : true)
                        {
                            // Open relationships revalue over all 12 months; ended ones count
                            // whole months, dropping the dismissal month if the date falls before
                            // the 15th, e.g. 10 March gives 2 and 20 March gives 3.
                            int mesedaml = 12;
                            if (datiRapporto.Stato == "T" && datiRapporto.DataLicenziamento != null)
                            {
                                mesedaml = datiRapporto.DataLicenziamento.Value.Month;
                                if (datiRapporto.DataLicenziamento.Value.Day < 15)
                                    mesedaml--;
                            }
                            // A dismissal before 15 January gives 0, so nothing is revalued and
                            // index 0 of the coefficient table is never read.
                            if (mesedaml > 0)
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(RapListaDatiAnnoPrec.AccantonamentoAzienda) && !part_time_verticale)
                                {
                                    // From 2021, when TFR advances were paid during the year,
                                    // CalcoloRivalutazione receives them with the months so it can
                                    // account for them; otherwise the plain coefficient applies,
                                    // e.g. 10000 × (1.015 − 1) = 150.00.
                                    if (annocorrente >= 2021 && AnticipazioniTfrNormale.Count() != 0)
                                        accantonamentiAzienda = CalcoloRivalutazione(RapListaDatiAnnoPrec.AccantonamentoAzienda.Value, datiVariabili, AnticipazioniTfrNormale, mesedaml);
                                    else
                                        accantonamentiAzienda = Math.Round(RapListaDatiAnnoPrec.AccantonamentoAzienda.Value * (datiVariabili.CoefficientiRivalutazione[mesedaml] - 1), 2);
                                    // The tax is rounded to cents, e.g. 150.00 × 0.17 = 25.50, and
                                    // added to the company total.
                                    stipendoai31 = Math.Round(accantonamentiAzienda * aliquotatfr, 2);
                                    tfrsostitutivotot += stipendoai31;
                                }
                            }
                        }
                        else
                        {
                            // Here the relationship is ended with a status other than "T", or with
                            // "T" but a dismissal in another year, so DataLicenziamento is known
                            // to be set; only a dismissal within the current year is revalued.
                            if (datiRapporto.DataLicenziamento.Value.Year == annocorrente)
                            {
                                int mesedaml = datiRapporto.DataLicenziamento.Value.Month;
                                if (datiRapporto.DataLicenziamento.Value.Day < 15)
                                    mesedaml--;
                                if (mesedaml > 0)
                                {
                                    if (!FunzioniNumeriche.IsNullOrZero(RapListaDatiAnnoPrec.AccantonamentoAzienda) && !part_time_verticale)
                                    {
                                        if (annocorrente >= 2021 && AnticipazioniTfrNormale.Count() != 0)
                                            accantonamentiAzienda = CalcoloRivalutazione(RapListaDatiAnnoPrec.AccantonamentoAzienda.Value, datiVariabili, AnticipazioniTfrNormale, mesedaml);
                                        else
                                            accantonamentiAzienda = Math.Round(RapListaDatiAnnoPrec.AccantonamentoAzienda.Value * (datiVariabili.CoefficientiRivalutazione[mesedaml] - 1), 2);
                                    }
                                    // The treasury and solidarity provisions are revalued with the
                                    // same coefficient index as the company share.
                                    if (!FunzioniNumeriche.IsNullOrZero(RapListaDatiAnnoPrec.AccantonamentoTesoreria))
                                    {
                                        if (annocorrente >= 2021 && AnticipazioniTfrTesoreria.Count() != 0)
                                            accantonamentiTesoreria = CalcoloRivalutazione(RapListaDatiAnnoPrec.AccantonamentoTesoreria.Value, datiVariabili, AnticipazioniTfrTesoreria, mesedaml);
                                        else
                                            accantonamentiTesoreria = Math.Round(RapListaDatiAnnoPrec.AccantonamentoTesoreria.Value * (datiVariabili.CoefficientiRivalutazione[mesedaml] - 1), 2);
                                    }
                                    if (!FunzioniNumeriche.IsNullOrZero(RapListaDatiAnnoPrec.AccantonamentoSolidarieta))
                                        accantonamentiSolidarieta = Math.Round(RapListaDatiAnnoPrec.AccantonamentoSolidarieta.Value * (datiVariabili.CoefficientiRivalutazione[mesedaml] - 1), 2);

                                    // Of the amounts computed here, only the tax on the company
                                    // share goes into the running total.
                                    stipendoai31 = Math.Round(accantonamentiAzienda * aliquotatfr, 2);
                                    stipendoai31Tesoreria = Math.Round(accantonamentiTesoreria * aliquotatfr, 2);
                                    tfrsostitutivotot += stipendoai31;
                                }
                            }
                        }
                    }
                    else
                    {
                        // Relationships ended with status "L" or "P" contribute only the
                        // ImpostaSostitutiva stored on each of the year's payslips, with no
                        // revaluation.
                        foreach (var variante in datiRapporto.rapportilavorovarianti)
                        {
                            // Payslip types are joined only to filter by year; Include brings in
                            // the TFR rows read below.
                            var x = ctx.cedolini.Include("cedolinitfr")
                            .Join(ctx.cedolinitipi, Tced => Tced.IdCedoliniTipi, Tcedolinitipi => Tcedolinitipi.Id, (Tced, Tcedolinitipi) => new { Tced, Tcedolinitipi })
                            .Where(y => y.Tced.IdRapportoLavoroVarianti == variante.Id &&
                            y.Tcedolinitipi.MeseCompetenza / 100 == annocorrente)
                            .Select(y => y.Tced).AsNoTracking().ToList()
                            ;

                            foreach (var cedolinitfr in x)
                    {
                        var tfr = cedolinitfr.cedolinitfr.FirstOrDefault();
                        if (tfr != null && !FunzioniNumeriche.IsNullOrZero(tfr.ImpostaSostitutiva))
                            tfrsostitutivotot += tfr.ImpostaSostitutiva.Value;
                    }
                    }
                    }
                }
                // A nonzero total is netted against any month-11 code 1712 tribute of the same
                // year before comparison.
                if (tfrsostitutivotot != 0)
                {
                    var imposta = ctx.tributi.FirstOrDefault(x => x.IdAzienda == idazienda && x.Anno == annocorrente && x.Tipo == "E" && x.Mese == 11 && x.Codice == "1712");
                    if (imposta != null)
                        tfrsostitutivotot -= imposta.Importo;
                    // The sign of the net amount picks the code to look for: 1713 when still owed,
                    // 1629 when negative.
                    var codice = "1713";
                    if (tfrsostitutivotot < 0)
                        codice = "1629";

                    // The stored counterpart is the January tribute of the following year with
                    // that code.
                    var inps = ctx.tributi.FirstOrDefault(x => x.IdAzienda == idazienda && x.Anno == annocorrente + 1 && x.Tipo == "E" && x.Mese == 1 && x.Codice == codice);
                    // When no such tribute exists, no warning is produced even though the total is
                    // nonzero.
                    if (inps != null)
                    {
                        if (tfrsostitutivotot < 0)
                        {

                            // A negative net amount is compared by magnitude, e.g. a net of −40.00
                            // must match a stored 40.00 exactly.
                            if (inps.Importo != tfrsostitutivotot * -1)

                                messaggio += "   ATTENZIONE BISOGNA RIPETERE LA CHIUSURA" + Environment.NewLine;
                        }
                        else
                        {
                            if (inps.Importo != tfrsostitutivotot)
                                messaggio += "   ATTENZIONE BISOGNA RIPETERE LA CHIUSURA" + Environment.NewLine;
                        }
                    }
                }
                else
                {
                    // With a zero total, any January row under either code means the stored data
                    // no longer matches, so the warning is added.
                    var inps = ctx.tributi.FirstOrDefault(x => x.IdAzienda == idazienda && x.Anno == annocorrente + 1 && x.Tipo == "E" && x.Mese == 1 && (x.Codice == "1713" || x.Codice == "1629"));
                    if (inps != null)
                        messaggio += "   ATTENZIONE BISOGNA RIPETERE LA CHIUSURA" + Environment.NewLine;
                }
            }
            // The result is either empty or one line saying the closing must be repeated, since
            // each path appends at most once.
            return messaggio;
        }
    }
}
