using Libreria;
using System;
using System.ComponentModel;
using System.Linq;
using CalcoloCedolini.Model;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        private void CalcolaContatoriCoefficienti()
        {
            int mlargezza = 100;
            int mmenosettimane = 1;

            // When swBloccaRatei is true the whole calculation is skipped and every coefficient
            // keeps the value it already has on the payslip.
            if (!(CedolinoCorrente.swBloccaRatei ?? false))
            {
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime mulprimodata, out DateTime muldatamese);
                CedolinoCorrente.CoefficienteMensilita = CedolinoCorrente.swRateoMensilita ?? false ? 1 : 0;
                CedolinoCorrente.CoefficienteMeseAnzianita = CedolinoCorrente.swRateoTfr ?? false ? 1 : 0;
                // Part-time scales the seniority coefficient only when it is exactly 1. A
                // percentage of 0, null or 100 or more leaves it unchanged. For example, 60% gives
                // 1 * 60 / 100 = 0.6, rounded to 5 decimals.
                if (!CedolinoCorrente.PercentualePartTime.IsNullOrZero() && CedolinoCorrente.PercentualePartTime < mlargezza &&
                    CedolinoCorrente.CoefficienteMeseAnzianita == mmenosettimane)
                    CedolinoCorrente.CoefficienteMeseAnzianita =
                        Math.Round(
                            CedolinoCorrente.CoefficienteMeseAnzianita.Value *
                            CedolinoCorrente.PercentualePartTime.Value / 100, 5);
                CedolinoCorrente.CoefficienteFerie = 0;
                CedolinoCorrente.CoefficientePermessi = 0;
                // These start at 0 so that adding them changes nothing when no band matches or the
                // contract has no band table.
                int? mulgiorni = 0;
                int? mulore = 0;
                int? mulgiorniper = 0;
                int? mulmentiper = 0;
                if (DipendenteCorrente.Rapportolavorovarianti.IdContrattiFerie != null)
                {
                    // Whole years are found by integer division of days by 365, so they truncate
                    // and ignore leap days. For example, 729 days gives 1 year. DataAnzianita,
                    // when set, replaces the hire date.
                    int mannianz = mulprimodata.Subtract(DipendenteCorrente.DataAssunzione).Days / 365;
                    if (!DipendenteCorrente.ContrattiFerie.DataAnzianita.IsNullOrZero())
                        mannianz = mulprimodata.Subtract(DipendenteCorrente.ContrattiFerie.DataAnzianita.Value).Days /
                                   365;
                    // Bands 1 to 4 are read by reflection, so ContrattiFerie must expose
                    // AnniAnzianitaN, GiorniN and OreN for each N. Later matching bands overwrite
                    // earlier ones, so the last band reached wins. A band with a null threshold
                    // always matches.
                    for (int indx = 1; indx < 5; indx++)
                    {
                        int? mannoanz =
                            DipendenteCorrente.ContrattiFerie.GetType()
                                .GetProperty("AnniAnzianita" + indx.ToString())
                                .GetValue(DipendenteCorrente.ContrattiFerie) as int?;
                        if (mannoanz == null || mannianz >= mannoanz)
                        {
                            if (
                                DipendenteCorrente.ContrattiFerie.GetType()
                                    .GetProperty("Giorni" + indx.ToString())
                                    .GetValue(DipendenteCorrente.ContrattiFerie) != null)
                                mulgiorni =
                                    Convert.ToInt32(
                                        DipendenteCorrente.ContrattiFerie.GetType()
                                            .GetProperty("Giorni" + indx.ToString())
                                            .GetValue(DipendenteCorrente.ContrattiFerie));
                            if (
                                DipendenteCorrente.ContrattiFerie.GetType()
                                    .GetProperty("Ore" + indx.ToString())
                                    .GetValue(DipendenteCorrente.ContrattiFerie) != null)
                                mulore =
                                    Convert.ToInt32(
                                        DipendenteCorrente.ContrattiFerie.GetType()
                                            .GetProperty("Ore" + indx.ToString())
                                            .GetValue(DipendenteCorrente.ContrattiFerie));
                        }
                    }
                }

                int? mulmensile = null;
                if (CedolinoCorrente.swRateoFerie ?? false)
                {
                    mulmensile = (int?)DipendenteCorrente.Contratto.OreFerie;
                    mulmensile = FunzioniNumeriche.AggiungiValore(mulmensile, DipendenteCorrente.RapportoLavoro.FeriePersonali);
                    mulmensile = FunzioniNumeriche.AggiungiValore(mulmensile, mulore);
                    decimal? mulmensileore = FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Contratto.GiorniFerie,
                        (decimal?)DipendenteCorrente.RapportoLavoro.FeriePersonali);
                    mulmensileore = FunzioniNumeriche.AggiungiValore(mulmensileore, (decimal?)mulgiorni);
                    // Hour-based accrual ("O" or unset): the yearly hours are contract hours plus
                    // personal hours plus the band hours. They are scaled by Buffer[98] / 1200.
                    // For example, 120 hours with Buffer[98] = 100 gives 10.00.
                    if ((DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "O" ||
                         DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == null) &&
                        DipendenteCorrente.Contratto.OreFerie != null)
                        CedolinoCorrente.CoefficienteFerie =
                            Math.Round(mulmensile.Value * DipendenteCorrente.Buffer[98] / 1200, 2);
                    // Day-based accrual ("G"): the yearly days are spread over 12 months. For
                    // example, 26 days gives 2.17. If both branches applied, this one would run
                    // last and win.
                    if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G" &&
                        DipendenteCorrente.Contratto.GiorniFerie != null)
                        CedolinoCorrente.CoefficienteFerie =
                            Math.Round(mulmensileore.Value / (decimal)12, 2);
                }

                if (DipendenteCorrente.Rapportolavorovarianti.IdContrattiPermessi != null)
                {
                    // Seniority here keeps bridator fraction, for example 547 days gives about 1.4986
                    // years. A negative value is clamped to 0 only when it comes from the hire
                    // date.
                    decimal muldeciannz = Convert.ToDecimal(mulprimodata.Subtract(DipendenteCorrente.DataAssunzione).Days / 365M);
                    if (muldeciannz < 0) muldeciannz = 0;
                    if (!DipendenteCorrente.ContrattiPermessi.DataAnzianita.IsNullOrZero())
                        muldeciannz = Convert.ToDecimal(mulprimodata.Subtract(DipendenteCorrente.ContrattiPermessi.DataAnzianita.Value).Days / 365M);
                    for (int indx = 1; indx < 5; indx++)
                    {
                        // Unlike the holiday bands, a band with a null threshold is skipped here
                        // rather than matched.
                        if (DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("AnniAnzianita" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi) != null &&
                            muldeciannz >= Convert.ToInt32(DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("AnniAnzianita" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi)))
                        {
                            if (DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("Giorni" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi) != null)
                                mulgiorniper = Convert.ToInt32(DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("Giorni" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi));
                            if (DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("Ore" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi) != null)
                                mulmentiper = Convert.ToInt32(DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("Ore" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi));
                        }
                    }
                }

                int? mulores;
                decimal mulorescon;
                decimal mulandgenn;
                decimal muldelta1;
                decimal? muldelta2;
                decimal muldelta3;
                decimal? muldadesk;
                decimal? mulglobore;
                decimal? mulglo;

                if (CedolinoCorrente.swRateoPermessi ?? false)
                {
                    if ((DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "O" ||
                         DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == null) &&
                        (DipendenteCorrente.Contratto.OrePermessi != null ||
                         DipendenteCorrente.Contratto.OreExFestivita != null))
                    {
                        mulores = FunzioniNumeriche.AggiungiValore(
                                DipendenteCorrente.Contratto.OrePermessi == null ? null :
                                (int?)DipendenteCorrente.Contratto.OrePermessi,
                                DipendenteCorrente.Contratto.OreExFestivita == null ? null :
                                (int?)DipendenteCorrente.Contratto.OreExFestivita);
                        mulores = FunzioniNumeriche.AggiungiValore(mulores, mulmentiper);
                        if (DipendenteCorrente.RapportoLavoro.PermessiPersonali != null)
                            mulores = mulores + DipendenteCorrente.RapportoLavoro.PermessiPersonali;
                        if (mulores != null)
                        {
                            // In the construction sector, except for Qualifica "2", leave accrues
                            // on the hours actually covered this month rather than on the yearly
                            // total. Hours worked, sick, injury and other events are added and
                            // divided by 20. For example, 173 hours gives 8.65.
                            if (DipendenteCorrente.Contratto.swEdilizia &&
                                DipendenteCorrente.Qualifica.QualificaAssicurativa != "2")
                            {
                                mulorescon =
                                    FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreLavorate) +
                                    FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreMalattia) +
                                    FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreInfortunio) +
                                    FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAltriEventi);
                                CedolinoCorrente.CoefficientePermessi =
                                    Math.Round(mulorescon / 20, 2);
                                if (!CedolinoCorrente.CoefficientePermessi.IsNullOrZero())
                                {
                                    // The accrual is capped so that the year-to-date figure plus
                                    // this month never exceeds OrePermessi. For example, with 30
                                    // in the history, 32 allowed and 8.65 this month, the
                                    // coefficient becomes 2. If the history already reaches the
                                    // limit, it becomes 0. When OrePermessi is null the comparison
                                    // is false and no cap applies.
                                    mulandgenn = DatoStorico(StoricoCedolini, "CoefficientePermessi") + FunzioniNumeriche.ToDecimal(CedolinoCorrente.CoefficientePermessi);
                                    muldelta1 = mulandgenn;
                                    muldelta2 =
                                        (decimal?)DipendenteCorrente.Contratto.OrePermessi;
                                    if (muldelta1 > muldelta2)
                                    {
                                        muldadesk = DipendenteCorrente.Contratto.OrePermessi;
                                        muldelta3 = FunzioniNumeriche.ToDecimal(muldadesk) -
                                                    DatoStorico(StoricoCedolini, "CoefficientePermessi");
                                        if (muldelta3 > 0)
                                            CedolinoCorrente.CoefficientePermessi = muldelta3;
                                        else
                                            CedolinoCorrente.CoefficientePermessi = 0;
                                    }
                                }
                            }
                            else
                                CedolinoCorrente.CoefficientePermessi =
                                    Math.Round(
                                        mulores.Value * DipendenteCorrente.Buffer[98] / 1200, 2);
                        }
                    }

                    if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G" &&
                        DipendenteCorrente.Contratto.GiorniPermessi != null)
                    {
                        // Day-based leave is contract days plus ex-holiday days plus the band
                        // days, spread over 12 months.
                        mulglobore = FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Contratto.GiorniPermessi,
                                DipendenteCorrente.Contratto.GiorniExFestivita);
                        mulglo = FunzioniNumeriche.AggiungiValore(mulglobore, (decimal?)mulgiorniper);
                        if (mulglo != null)
                            CedolinoCorrente.CoefficientePermessi =
                                Math.Round(mulglo.Value / 12, 2);
                    }
                }
                CedolinoCorrente.OreSolidarieta = 0;
                // Solidarity hours come only from events of type C and subtype C that have at
                // least one calculation row. They are recomputed from 0 on every run.
                foreach (Cedolinieventi mulriga in
                    DipendenteCorrente.ListaCedolinieventi.Where(
                        z => z.Tipo == "C" && z.SottoTipo == "C" && z.ListaCalcoli.Count() != 0))
                    CedolinoCorrente.OreSolidarieta = CedolinoCorrente.OreSolidarieta + mulriga.OreIndennita;
                decimal? mulorefest = 0;
                // Holiday absence hours are summed over every calculation row of type V events.
                foreach (Cedolinieventi muleventi in
                    DipendenteCorrente.ListaCedolinieventi.Where(
                        z => z.Tipo == "V" && z.ListaCalcoli.Count() != 0))
                    foreach (
                        Cedolinieventicalcoli mulriga in muleventi.ListaCalcoli)
                        mulorefest = mulorefest + mulriga.AssenzaLavoro;
                // Holiday and leave are reduced in proportion to the hours not lost to solidarity.
                // The extra monthly pay coefficient is replaced by that ratio, not multiplied by
                // it. For example, with Buffer[113] = 160 and 40 solidarity hours the ratio is
                // 0.75. This step runs before the holiday deduction below, which subtracts from
                // the result.
                if (!CedolinoCorrente.OreSolidarieta.IsNullOrZero() && DipendenteCorrente.Buffer[113] > 0)
                {
                    CedolinoCorrente.CoefficienteFerie =
                     Math.Round(((decimal)CedolinoCorrente.CoefficienteFerie / DipendenteCorrente.Buffer[113]) *
                                 (DipendenteCorrente.Buffer[113] - (decimal)CedolinoCorrente.OreSolidarieta), 2);
                    CedolinoCorrente.CoefficientePermessi =
                        Math.Round(((decimal)CedolinoCorrente.CoefficientePermessi / DipendenteCorrente.Buffer[113]) *
                                       (DipendenteCorrente.Buffer[113] - (decimal)CedolinoCorrente.OreSolidarieta), 2);
                    CedolinoCorrente.CoefficienteMensilita =
                        Math.Round(((decimal)(DipendenteCorrente.Buffer[113] - CedolinoCorrente.OreSolidarieta) / DipendenteCorrente.Buffer[113]), 5);
                }

                if (!mulorefest.IsNullOrZero() && DipendenteCorrente.Buffer[113] > 0)
                {
                    // The divisor of the holiday deduction depends on TipoRetribuzione: "O" uses
                    // Buffer[113], anything else uses Buffer[40]. For example, 8 hours over 160
                    // subtracts 0.05.
                    if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
                        CedolinoCorrente.CoefficienteMensilita =
                            CedolinoCorrente.CoefficienteMensilita -
                            Math.Round((decimal)(mulorefest / DipendenteCorrente.Buffer[113]), 5);
                    else
                        CedolinoCorrente.CoefficienteMensilita =
                            CedolinoCorrente.CoefficienteMensilita -
                            Math.Round((decimal)(mulorefest / DipendenteCorrente.Buffer[40]), 5);
                }

                // A dismissal dated before the first day of the month zeroes all four
                // coefficients. It comes after the adjustments above so that it overrides them. A
                // dismissal within the month leaves them unchanged.
                if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null &&
                    DipendenteCorrente.RapportoLavoro.DataLicenziamento < mulprimodata)
                {
                    CedolinoCorrente.CoefficienteFerie = 0;
                    CedolinoCorrente.CoefficientePermessi = 0;
                    CedolinoCorrente.CoefficienteMeseAnzianita = 0;
                    CedolinoCorrente.CoefficienteMensilita = 0;
                }

                // Only events flagged swMaggiorazioneRatei reduce the extra monthly pay. The
                // reduction is their indemnified total, rounded to 5 decimals. Type H events
                // divide that total by the payable hours of the month, and all others by the
                // payable days. For example, 3 days over 26 subtracts 0.11538.
                foreach (Cedolinieventi muleventi in DipendenteCorrente.ListaCedolinieventi.Where(
                    z => z.ListaCalcoli.Count() != 0))
                {
                    if ((muleventi.swMaggiorazioneRatei ?? false) && !(CedolinoCorrente.swBloccaRatei ?? false))
                    {
                        mulgiorni = muleventi.ListaCalcoli.Sum(x => x.GiorniIndennizzati);
                        // Sum over nullable values skips nulls and returns 0 for no rows, so a
                        // null total here does not occur for non-empty lists of zero values.
                        if (mulgiorni != null)
                        {
                            if (muleventi.Tipo == "H")
                                CedolinoCorrente.CoefficienteMensilita =
                                    FunzioniNumeriche.SottraiValore((decimal?)CedolinoCorrente.CoefficienteMensilita,
                                        (decimal?)
                                        Math.Round(
                                            (decimal)muleventi.ListaCalcoli.Sum(x => x.GiorniIndennizzati).Value /
                                            DipendenteCorrente.OreRetribuibiliMese, 5));
                            else
                                CedolinoCorrente.CoefficienteMensilita =
                                    FunzioniNumeriche.SottraiValore((decimal?)CedolinoCorrente.CoefficienteMensilita,
                                        (decimal?)
                                        Math.Round(
                                            (decimal)muleventi.ListaCalcoli.Sum(x => x.GiorniIndennizzati).Value /
                                            DipendenteCorrente.GiorniRetribuibiliMese, 5));
                        }
                    }
                }
            }
        }
    }
}
