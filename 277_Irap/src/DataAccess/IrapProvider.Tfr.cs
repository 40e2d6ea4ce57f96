/*
 * Computes two figures from the library database. CaricaInail totals one company's INAIL
 * regulation amounts for the IRAP start year and returns the total rounded to two decimals.
 * Ricalcolo2012 creates missing 2012 employer TFR accrual records for employment relations that
 * started before 2012. It rebuilds each record from the 2013 accrual and the 2012 payslips, then
 * saves all new records in one call. Both methods open their own context, and Ricalcolo2012 writes
 * progress text into irapVVM.Riga.
 */
using System;
using System.Linq;
using Microsoft.EntityFrameworkCore;
namespace Irap.DataAccess;

public partial class IrapProvider
{
    /// <summary>
    /// Calcolo Inail
    /// </summary>
    internal decimal? CaricaInail(Model.Irap irap, Irap.VVModel.IrapVVM irapVVM)
    {
        decimal? InailTot = null;
        IQueryable<Libreria.Model.inail10sm> i10;
        IQueryable<Libreria.Model.aziendeinailartigiani> i10Art;  // Inail Artigiani
        Libreria.Model.inail10smartigiani? iart;  // Inail Artigiani
        // Both queries are enumerated inside this block, so they run before the context is
        // disposed.
        using (Libreria.DataContext.LibreriaDBContext db = new())
        {
            i10 = db.inail10sm.Where(Tinail => Tinail.aziendeinailposizioni.IdAzienda == irap.Azienda.Id
                  && Tinail.Anno == irap.AnnoInizio);
            foreach (var inail in i10)
            {
                // Premiums and surcharges are added to the total and discounts are subtracted, one
                // position row at a time.
                InailTot = Libreria.FunzioniNumeriche.AggiungiValore(InailTot, inail.PremioRegolazione);
                InailTot = Libreria.FunzioniNumeriche.AggiungiValore(InailTot, inail.PremioSilicosiRegolazione);
                InailTot = Libreria.FunzioniNumeriche.SottraiValore(InailTot, inail.ScontoArtigianiRegolazione);
                InailTot = Libreria.FunzioniNumeriche.SottraiValore(InailTot, inail.TotaleAltriScontiRegolazione);
                InailTot = Libreria.FunzioniNumeriche.AggiungiValore(InailTot, inail.AddizionaleFondoAmiantoRegolazione);

                InailTot = Libreria.FunzioniNumeriche.SottraiValore(InailTot, inail.ScontoRegolazione);
                InailTot = Libreria.FunzioniNumeriche.AggiungiValore(InailTot, inail.AddizionaleRegolazione);
            }
            // Inail Artigiani
            i10Art = db.aziendeinailartigiani.Include("inail10smartigiani").Where(Tinail => Tinail.aziendeinailposizioni.IdAzienda == irap.Azienda.Id);
            foreach (var inail in i10Art)
            {
                // For each artisan position, only the first row for the IRAP start year counts.
                // Positions with no row for that year add nothing.
                iart = inail.inail10smartigiani.FirstOrDefault(x => x.Anno == irap.AnnoInizio);   // inail del primo anno irap
                if (iart != null)
                {
                    InailTot = Libreria.FunzioniNumeriche.AggiungiValore(InailTot, iart.PremioRegolazione);
                    InailTot = Libreria.FunzioniNumeriche.AggiungiValore(InailTot, iart.AddizionaleRegolazione);
                }
            }
        } // fine del using
        // Rounding is applied only when the total is not null, so the method can return null.
        if (InailTot != null) InailTot = Math.Round((decimal)InailTot, 2);
        return InailTot;

    }  // fine di CaricaInail

    /// <summary>
    /// Ricalcolo Accantonamento 2012
    /// </summary>
    internal void Ricalcolo2012(Irap.VVModel.IrapVVM irapVVM)
    {
        // Riga holds the company code and name of the relation being processed, and it is cleared
        // at the end.
        irapVVM.Riga = string.Empty;
        bool fl_ret = true;
        int anno = 2012;
        LibreriaPaghe.DatiVariabili dativariabili = new LibreriaPaghe.DatiVariabili(anno, 12);
        DateTime datamin = new DateTime(anno, 1, 1);
        using (Libreria.DataContext.LibreriaDBContext db = new())
        {
            // Every relation hired before 1 January 2012 is loaded, whatever its company.
            var rl = db.rapportilavoro.Where(Trl => Trl.DataAssunzione < datamin).ToList();
            foreach (Libreria.Model.rapportilavoro r in rl)
            {
                irapVVM.Riga = r.aziende.Codice.ToString() + " " + r.anagrafica.RagionprineVane;
                decimal accantonamento = 0.0m;
                decimal totcalcolato = 0.0m;
                decimal accantonamentovariante = 0.0m;
                decimal coefproporzionale = 0.0m;
                // accantonamento azienda
                if ((r.rapportilavorodatiannuali != null) && (r.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) == null))
                {
                    // prendo l'anno successivo
                    Libreria.Model.rapportilavorodatiannuali? da = r.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == (anno + 1));
                    // The 2013 employer accrual is the starting point. Without it, the total
                    // starts at zero.
                    if ((da != null) && (da.AccantonamentoAzienda != null))
                    {
                        accantonamento = (decimal)da.AccantonamentoAzienda;
                        totcalcolato = accantonamento;
                    }
                    foreach (Libreria.Model.rapportilavorovarianti rv in r.rapportilavorovarianti)
                    {
                        // Only payslips whose MeseCompetenza divided by 100 equals 2012 are used.
                        foreach (Libreria.Model.cedolini cc in rv.cedolini.Where(x => x.cedolinitipi.MeseCompetenza / 100 == anno))
                        {
                            // First() throws if a payslip has no footer row, so each 2012 payslip
                            // must have one.
                            var cp = cc.cedolinipiede.First();
                            var ctfr = cc.cedolinitfr.FirstOrDefault();
                            // accanotanmento versato da azienda
                            totcalcolato += Libreria.FunzioniNumeriche.ToDecimal(cp.AccontiTfr);
                            totcalcolato += Libreria.FunzioniNumeriche.ToDecimal(cp.AnticipiTfr);
                            // TFR advances, TFR payments and the IVS contribution are added back,
                            // and the employer accrual for the month is taken off, stepping back
                            // from the 2013 balance.
                            totcalcolato -= Libreria.FunzioniNumeriche.ToDecimal(cp.AccantonamentoTfrAzienda);
                            totcalcolato += Libreria.FunzioniNumeriche.ToDecimal(cp.ContributoIvsTfrAzienda);
                            // A later payslip with a nonzero previous-year accrual overwrites one
                            // found earlier.
                            if ((ctfr != null) && (!Libreria.FunzioniNumeriche.IsNullOrZero(ctfr.AccantonamentoAnnoPrecedente)))
                                accantonamentovariante = (decimal)ctfr.AccantonamentoAnnoPrecedente;
                        }
                    }
                    // A previous-year accrual read from a payslip replaces the computed total, and
                    // no revaluation is applied to it.
                    if (accantonamentovariante != 0.0m)
                        totcalcolato = accantonamentovariante;
                    else
                    {
                        decimal mesilavorati = 12;
                        // Months worked default to 12. A termination in 2012 limits them to the
                        // termination month, minus one if it falls before the 15th. For example,
                        // 10 March gives 2 and 20 March gives 3.
                        if ((!Libreria.FunzioniNumeriche.IsNullOrZero(r.DataLicenziamento)) && (((DateTime)r.DataLicenziamento).Year == anno))
                        {
                            mesilavorati = ((DateTime)r.DataLicenziamento).Month;
                            if (((DateTime)r.DataLicenziamento).Day < 15) mesilavorati--;
                        }
                        if (mesilavorati > 0)
                        {
                            // The months-worked count is the index into the revaluation
                            // coefficients. A coefficient of 1 or less leaves the total unchanged.
                            if (dativariabili.CoefficientiRivalutazione[(int)mesilavorati] > 1)
                            {
                                // Only the part above 1 is scaled. For example, a coefficient of
                                // 1.03 gives 0.03 × 0.89 = 0.0267, and the divisor is 1.0267.
                                coefproporzionale = dativariabili.CoefficientiRivalutazione[(int)mesilavorati];
                                coefproporzionale -= 1;
                                if (anno < 2015) coefproporzionale *= 0.89m;
                                else coefproporzionale *= 0.83m;
                                coefproporzionale += 1;
                                // Dividing by the scaled coefficient takes the total back to bridator
                                // pre-revaluation value. For example, 1026.70 / 1.0267 = 1000.00.
                                totcalcolato = Math.Round(totcalcolato / coefproporzionale, 2);
                            }
                        }
                    }
                    // A record is added only for a positive total, so zero or negative results
                    // leave the relation without a 2012 row.
                    if (totcalcolato > 0)
                    {
                        Libreria.Model.rapportilavorodatiannuali rda2012 = new();
                        rda2012.IdRapportoLavoro = r.Id;
                        rda2012.Anno = anno;
                        rda2012.AccantonamentoAzienda = totcalcolato;
                        db.rapportilavorodatiannuali.Add(rda2012);
                    }
                }
            }
            // All records added in the loop are saved together in this single call.
            fl_ret = Libreria.GestioneDB.Salvadati(db);
            irapVVM.Riga = string.Empty;
        }
    }  // fine di Ricalcolo2012


}   // fine della classe
