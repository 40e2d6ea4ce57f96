using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;
using Presenze.VVModel;
using Presenze;
using Libreria;
using Main.VVModel;
using CalcoloCedolini.Model;
using Libreria.VVModel;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Computes employee social-security contributions for the current payslip from the taxable
        /// amounts in appoggio and writes them to the payslip's entity rows and footer. Order
        /// matters: the contribution minimum is applied first, then the negative-base correction,
        /// then the per-row deductions, then the IVS ceiling. Construction-fund levies and the
        /// reduced-tax bonus and tip amounts follow after those.
        /// </summary>
        private void CalcoloContributiNormali(AppoggioImponibili appoggio)
        {
            // bft is passed as the last argument of the correction entry added when the INPS base
            // goes negative.
            int bft = 1;
            // bfu is the 120-hour floor used for the construction fund-hours calculation below.
            int bfu = 120;
            // bfv divides the fsn amount, so CtrAltro4Azienda is read as a percentage.
            int bfv = 100;
            // bfw is the flat Prevedi contribution used for apprentices from April 2022 onward.
            int bfw = 13;
            // bfx divides the Prevedi amount on thirteenth and fourteenth month pay, spreading one
            // monthly contribution over twelve.
            int bfx = 12;

            // IMPONIBILE SOCIALE minimo contributivo
            if ((!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoMinimale) || !Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale)) 
                && !appoggio.swammalato 
                && CedolinoCorrente.Piede.swMancatoRispettoMinimale != true)
            {
                // The minimum per day, or per hour when proportional. A contractual minimum on the
                // employment variant takes precedence over the qualification's minimum type.
                decimal min;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale))
                {
                    // IsNullOrZero was checked just above, so the ?? 0 is never used here.
                    min = DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale ?? 0;
                }
                else
                {
                    // TipoMinimale picks the statutory minimum: "5", "4", "3" and "2" each select
                    // a specific table value. Any other value, including empty, falls back to the
                    // general INPS minimum.
                    if (DipendenteCorrente.Qualifica.TipoMinimale == "5")
                        min = DatiVigenti.MinimaleAgricoliImpiegati;
                    else if (DipendenteCorrente.Qualifica.TipoMinimale == "4")
                        min = DatiVigenti.MinimaleDirigente;
                    else if (DipendenteCorrente.Qualifica.TipoMinimale == "3")
                        min = DatiVigenti.MinimaleSoci;
                    else if (DipendenteCorrente.Qualifica.TipoMinimale == "2")
                        min = DatiVigenti.MinimaleAgricoli;
                    else
                        min = DatiVigenti.MinimaleINPS;
                }

                // Part-time employees, and contribution types starting with G or H, get an hourly
                // minimum instead of a daily one.
                bool swProporzionale = false;
                if (DipendenteCorrente.PercentualePartTime != 100)
                    swProporzionale = true;
                if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoContribuzione) && (DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("G") || DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("H")))
                    swProporzionale = true;

                // mintot stays 0 when the needed hours or days are null. In that case the minimum
                // is skipped entirely, not enforced as zero.
                decimal mintot = 0;
                if (swProporzionale)
                {
                    // The daily minimum becomes an hourly one over a six-day week. Example: min
                    // 50, 40 weekly hours gives 50*6/40 = 7.50 per hour. 100 paid hours then gives
                    // mintot 750.
                    if (CedolinoCorrente.OreRetribuite != null)
                    {
                        // Weekly hours default to 40. The contract value overrides the default,
                        // and the employment variant overrides both.
                        decimal orecontr = 40;
                        if (DipendenteCorrente.Contratto.OreSettimanali != null)
                            orecontr = DipendenteCorrente.Contratto.OreSettimanali ?? 40;
                        if (DipendenteCorrente.Rapportolavorovarianti.OreSettimanali != null)
                            orecontr = DipendenteCorrente.Rapportolavorovarianti.OreSettimanali ?? 40;

                        min = Math.Round((min * 6) / orecontr, 2);
                        mintot = Math.Round(min * (CedolinoCorrente.OreRetribuite ?? 0), 0);
                    }
                }
                else
                {
                    // Full-time example: a daily minimum of 50 times 26 paid days gives mintot
                    // 1300.
                    if (CedolinoCorrente.GiorniRetribuiti != null)
                        mintot = Math.Round(min * (CedolinoCorrente.GiorniRetribuiti ?? 0), 0);
                }

                if (mintot != 0)
                {
                    // Construction employees are never raised to the minimum here.
                    if (!DipendenteCorrente.Contratto.swEdilizia)
                    {
                        // A zero base is left at zero, so a month with no pay is not raised to the
                        // minimum.
                        if (appoggio.imponibilisociali[1, 1] < mintot && appoggio.imponibilisociali[1, 1] != 0)
                        {
                            // The adjustment is skipped when a fringe-benefit recovery is present.
                            if (CedolinoCorrente.Piede.RecuperoFringeBenefits == 0)
                            {
                                // The warning is suppressed during gross-from-net calculation,
                                // since that runs this method repeatedly.
                                if (!swCalcolaLordodaNetto)
                                    MessageBox.Show("Adeguamento al minimale contributivo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                appoggio.imponibilisociali[1, 1] = mintot;
                            }
                        }
                    }
                }
            }

            // The INPS base is always rounded to whole units, even when no minimum was applied.
            appoggio.imponibilisociali[1, 1] = Math.Round(appoggio.imponibilisociali[1, 1], 0);

            // GESTIONE INPS ==
            if (appoggio.imponibilisociali[1, 1] < 0 && CedolinoCorrente.Piede.RecuperoFringeBenefits == 0)
            {
                // A negative base is moved out as a correction entry. The same amount is added
                // back to the taxable income and gross pay and recorded as AnticipoMalattia.
                // Example: a base of -120 becomes 0, and 120 is added to both totals.
                MessageBox.Show("ATTENZIONE! Imponibile INPS negativo! Creata scrittura di correzione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                decimal q3 = appoggio.imponibilisociali[1, 1] * -1;
                AggiungiVoceCorpoAutomatica("M", 17, q3, bft);
                appoggio.imponibilisociali[1, 1] = 0;
                appoggio.imponibilifiscali[1] += q3;
                appoggio.competenzelorde += q3;

                CedolinoCorrente.Piede.AnticipoMalattia = q3;
            }
            // FINE GESTIONE INPS ==

            // INTEGRAZIONE IVS AGGIUNTIVO
            decimal massimaleivs = DatiVigenti.LimiteIvsAggiuntivo;

            // Monthly share of the additional IVS threshold, used when the employee is flagged for
            // month-by-month calculation.
            decimal i_calcolomensileivsagg = Math.Round(DatiVigenti.LimiteIvsAggiuntivo / 12, 0);
            // Year-to-date social base and additional-IVS base, including earlier employment
            // relationships. Both are used for the cumulative threshold check.
            decimal im_soc = DatoStorico(StoricoCedolini, "ImponibilprineVane") + DatoRapportiPrecedenti("ImponibilprineVane");
            decimal im_ivsagg = DatoStorico(StoricoCedolini, "ImponibileIvsAggiuntivo") + DatoRapportiPrecedenti("ImponibileIvsAggiuntivo");

            // Listed tax codes have their IVS ceiling lifted to 999999, which effectively disables
            // the ceiling cut below.
            decimal maxivs = DatiVigenti.MassimaleIvs;
            if (DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z001A" || DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z002A" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z003A" || DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z004A" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z005A" || DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z006A" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z007A" || DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z008A" || 
                DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z009A") 
                maxivs = 999999;

            // Employee deductions are computed only when an employee rate is set.
            if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != null && DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != 0)
            {
                if (Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette) != 0)
                {
                    switch (DipendenteCorrente.EnteEdile.CassaEdile.TipoAutomatismoAssenze) 
                    {
                        case "I":
                        case "A":
                            appoggio.imponibilisociali[1, 1] += Math.Round(Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette) * DipendenteCorrente.Minimi.RetribuzioneOraria * 1.2345M, 2);
                            break;

                        default:
                            break;
                    }
                }

                // This adds non-subject absence hours to the base in the same way. It applies only
                // to the 834 licence, sickness type O construction workers, and a fund whose
                // IdProvincia is 65.
                if (InfoGlobali.LicenzaUso == "834" && DipendenteCorrente.Contratto.swEdilizia && 
                    DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null && 
                    DipendenteCorrente.EnteEdile.CassaEdile != null && 
                    !string.IsNullOrEmpty(DipendenteCorrente.EnteEdile.CassaEdile.TipoAutomatismoAssenze) && 
                    DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia == 65 &&
                    Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliNonSoggette) != 0)
                {
                    // The row is rounded to whole units again in the loop below.
                    appoggio.imponibilisociali[1, 1] += Math.Round(Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliNonSoggette) * DipendenteCorrente.Minimi.RetribuzioneOraria * 1.2345M, 2);
                }

                // Rows 1 to 6 of imponibilisociali are the INPS contribution bases. Row 7 is kept
                // for the construction fund.
                for (int i = 1; i <= 6; i++)
                {
                    if (appoggio.imponibilisociali[i, 1] != 0)
                    {
                        appoggio.imponibilisociali[i, 1] = Math.Round(appoggio.imponibilisociali[i, 1], 0);
                        // Example: a base of 2000 at a 9.19 rate gives a deduction of 183.80.
                        appoggio.ritenutprinevani[i, 1] = Math.Round(appoggio.imponibilisociali[i, 1] * (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore ?? 0) / 100, 2);

                        // INIZIO NUOVA GESTIONE IVS AGG
                        if (DipendenteCorrente.RapportoLavoro.swCtrIvsAggiuntivoMese ?? false)
                        {
                            // Month-by-month mode: the excess over one twelfth of the yearly limit
                            // is accumulated, with one percent charged on it. The deduction is
                            // recomputed from the running total, so it can also cover rows already
                            // counted.
                            if (appoggio.imponibilisociali[i, 1] > i_calcolomensileivsagg)
                            {
                                CedolinoCorrente.Piede.ImponibileIvsAggiuntivo = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.ImponibileIvsAggiuntivo, appoggio.imponibilisociali[i, 1] - i_calcolomensileivsagg);
                                CedolinoCorrente.Piede.RitenuteIvsAggiuntivo = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RitenuteIvsAggiuntivo, Math.Round((CedolinoCorrente.Piede.ImponibileIvsAggiuntivo ?? 0) / 100, 2));
                            }
                        }
                        else
                        {
                            // Cumulative mode: once the year-to-date base passes the threshold,
                            // the excess is capped at the IVS ceiling. Additional IVS already
                            // charged this year is subtracted, and so is any collaboration income
                            // above the threshold.
                            im_soc = Convert.ToDecimal(im_soc + appoggio.imponibilisociali[i, 1]);

                            if (im_soc > massimaleivs)
                            {
                                if (im_soc > maxivs) 
                                    im_soc = maxivs;

                                decimal im_col = DatoStorico(StoricoCedolini, "ImponibileCollaborazione");
                                // Example: with a threshold of 50000, im_soc 52000 and im_ivsagg
                                // 1500, this month's additional base is 500 and the deduction is
                                // 5.00.
                                CedolinoCorrente.Piede.ImponibileIvsAggiuntivo = Convert.ToDecimal(im_soc - massimaleivs - im_ivsagg);
                                if (im_col != 0)
                                    if (im_col - massimaleivs > 0)
                                        CedolinoCorrente.Piede.ImponibileIvsAggiuntivo = CedolinoCorrente.Piede.ImponibileIvsAggiuntivo - (im_col - massimaleivs);
                                CedolinoCorrente.Piede.RitenuteIvsAggiuntivo = Math.Round((CedolinoCorrente.Piede.ImponibileIvsAggiuntivo ?? 0) / 100, 2);
                            }
                        }


                        // All rows 1 to 6 accumulate into a single INPS entity row numbered 1,
                        // which is created on first use.
                        var x1 = CedolinoCorrente.Enti.FirstOrDefault(x => x.Tipo == "I" && x.NumeroImponibile1 == 1);
                        if (x1 == null)
                        {
                            x1 = new Model.Cedolinienti();
                            x1.Tipo = "I";
                            x1.NumeroImponibile1 = 1;
                            CedolinoCorrente.Enti.Add(x1);
                        }
                        x1.Imponibile1 = Libreria.FunzioniNumeriche.AggiungiValore(x1.Imponibile1, appoggio.imponibilisociali[i, 1]);
                        x1.ContributoDipendente1 = Libreria.FunzioniNumeriche.AggiungiValore(x1.ContributoDipendente1, appoggio.ritenutprinevani[i, 1]);

                        // FINE NUOVA GESTIONE IVS AGG
                    }
                }

                // QUA IL MASSIMALE IVS
                if ((DipendenteCorrente.Qualifica.QualificaAssicurativa == "3" || 
                    DipendenteCorrente.Qualifica.QualificaAssicurativa == "9" ||
                    (DipendenteCorrente.RapportoLavoro.swCtrIvsAggiuntivoMese ?? false)) &&
                    (Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataIscrizionePrevidenzaObbligatoria) ||
                    DipendenteCorrente.RapportoLavoro.DataIscrizionePrevidenzaObbligatoria > new DateTime(1995, 12, 31)))
                {
                    // The ceiling applies only to insurance qualifications 3 and 9 or to
                    // month-mode employees. They must also have no enrolment date or one after
                    // 1995.
                    decimal im_sociale = DatoStorico(StoricoCedolini, "ImponibilprineVane") + DatoRapportiPrecedenti("ImponibilprineVane");
                    decimal im_sonda = 0;
                    for (int ig = 1; ig <= 6; ig++)
                        im_sonda += appoggio.imponibilisociali[ig, 1];
                    if (im_sociale + im_sonda > maxivs)
                    {
                        Model.Cedolinienti q2 = CedolinoCorrente.Enti.FirstOrDefault(x => x.Tipo == "I" && x.NumeroImponibile1 == 1);
                        if (q2 == null)
                        {
                            q2 = new Model.Cedolinienti();
                            q2.Tipo = "I";
                            q2.NumeroImponibile1 = 1;
                            CedolinoCorrente.Enti.Add(q2);
                        }
                        // Once the ceiling is already exceeded from earlier months, the whole
                        // month's base moves to Imponibile2 with no deduction.
                        if (im_sociale > maxivs)
                        {
                             q2.Imponibile2 = im_sonda;
                             q2.ContributoDipendente2 = 0;
                             q2.Imponibile1 = 0;
                             q2.ContributoDipendente1 = 0;
                             CedolinoCorrente.Piede.ImponibileEccedenteMassimale = q2.Imponibile2;
                             appoggio.ritenutprinevani[1, 1] = 0;
                        }
                        else
                        {
                            // Otherwise only the excess is moved to Imponibile2, and the
                            // deductions are reduced in proportion. Example: ceiling 100000,
                            // year-to-date 99000, this month 3000. The excess is 2000, so 2/3 of
                            // the deduction moves out.
                            decimal vvimp = im_sociale + im_sonda - maxivs;
                            // This divides by Imponibile1 and assumes it is non-zero, which holds
                            // when the INPS row received this month's base.
                            decimal vvcontr = Libreria.FunzioniNumeriche.Arrotonda(((q2.ContributoDipendente1 * vvimp) / q2.Imponibile1) ?? 0, 2);

                            q2.Imponibile2 = vvimp;
                            q2.ContributoDipendente2 = 0;
                            CedolinoCorrente.Piede.ImponibileEccedenteMassimale = vvimp;

                            // The working deduction is reduced by the same share before
                            // Imponibile1 changes, so both use the original base.
                            appoggio.ritenutprinevani[1, 1] = appoggio.ritenutprinevani[1, 1] - Libreria.FunzioniNumeriche.Arrotonda(((appoggio.ritenutprinevani[1, 1] * vvimp) / q2.Imponibile1) ?? 0, 2);
                            q2.Imponibile1 = q2.Imponibile1 - vvimp;
                            q2.ContributoDipendente1 = q2.ContributoDipendente1 - vvcontr;
                        }
                        MessageBox.Show("ATTENZIONE! Superamento massimale IVS!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    }
                }
            }


            // Voci di bilancio specifiche dei dipendenti dell'edilizia (CASSA EDILE)
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O")
            {
                // These fund contributions stay null unless computed, so unset amounts are stored
                // as null rather than zero.
                decimal? contributoaggiuntivo2 = null;
                decimal? contribcessazione_ape = null;
                decimal? fsn = null;

                // An empty fund object stands in when none is linked, so the Contributi check
                // below simply skips.
                Casseedili casseedili = new Casseedili();
                if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
                    casseedili = DipendenteCorrente.EnteEdile.CassaEdile;

                decimal q4 = 0;

                Casseediliminimi cassaedilimin = null;
                if (casseedili.Contributi != null)
                {
                    // Uses the latest fund rate set whose effective date is on or before the
                    // employee's start date.
                    Casseedilicontributi cassaedilicontr = casseedili.Contributi.Where(x => x.Decorrenza <= DipendenteCorrente.datainizio).OrderBy(o => o.Decorrenza).LastOrDefault();
                    if (cassaedilicontr != null)
                    {
                        cassaedilimin = casseedili.Minimi.FirstOrDefault(x => x.CodiceLivello == DipendenteCorrente.Livello);

                        if (cassaedilimin != null && cassaedilimin.MinimoConvenzionale > 0)
                        {
                            // Construction base: worked, holiday and subject absence hours times
                            // the conventional minimum of the level.
                            decimal val = Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreLavorate) +
                                                Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreFestivita) +
                                                Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette);
                            appoggio.imponibilisociali[7, 1] = Math.Round(val * cassaedilimin.MinimoConvenzionale, 2);
                        }

                        // Subject absence hours are also added at the plain hourly rate, on top of
                        // the hours already counted above.
                        if (Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette) != 0)
                        {
                            appoggio.imponibilisociali[7, 1] += Math.Round(Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette) * DipendenteCorrente.Minimi.RetribuzioneOraria, 2);
                        }

                        // When every component uses the construction base, type "E" or unset, a
                        // single total employee rate applies. Otherwise each component uses bridator
                        // own base: "P" is the INPS base and "C" is the construction base
                        // increased by 1.2345.
                        if ((cassaedilicontr.CtrQuoteProvincialiImponibile == null || cassaedilicontr.CtrQuoteProvincialiImponibile == "E") &&
                            (cassaedilicontr.CtrQuoteNazionaliImponibile == null || cassaedilicontr.CtrQuoteNazionaliImponibile == "E") &&
                            (cassaedilicontr.CtrCassaEdileImponibile == null || cassaedilicontr.CtrCassaEdileImponibile == "E"))
                        {
                            appoggio.ritenutprinevani[7, 1] = Math.Round((appoggio.imponibilisociali[7, 1] * (cassaedilicontr.CtrDipendenteCtrTot ?? 0)) / 100, 2);
                        }
                        else
                        {
                            if (cassaedilicontr.CtrCassaEdileImponibile == "C" || cassaedilicontr.CtrQuoteProvincialiImponibile == "C" || cassaedilicontr.CtrQuoteNazionaliImponibile == "C")
                            {
                                appoggio.imponibilisociali[7, 2] = Libreria.FunzioniNumeriche.Arrotonda(appoggio.imponibilisociali[7, 1] *
                                    1.2345M,
                                        2);
                            }

                            decimal qqimp = appoggio.imponibilisociali[7, 1];
                            if (cassaedilicontr.CtrCassaEdileImponibile == "P") qqimp = appoggio.imponibilisociali[1, 1];
                            if (cassaedilicontr.CtrCassaEdileImponibile == "C") qqimp = appoggio.imponibilisociali[7, 2];
                            // Null rates are stored back as 0 on the rate record, which changes
                            // the shared object.
                            if (cassaedilicontr.CtrCassaEdileDipendente == null) cassaedilicontr.CtrCassaEdileDipendente = 0;
                            appoggio.ritenutprinevani[7, 1] = Math.Round((qqimp * cassaedilicontr.CtrCassaEdileDipendente ?? 0) / 100, 2);

                            qqimp = appoggio.imponibilisociali[7, 1];
                            if (cassaedilicontr.CtrQuoteProvincialiImponibile == "P") qqimp = appoggio.imponibilisociali[1, 1];
                            if (cassaedilicontr.CtrQuoteProvincialiImponibile == "C") qqimp = appoggio.imponibilisociali[7, 2];
                            if (cassaedilicontr.CtrQuoteProvincialiDipendente == null) cassaedilicontr.CtrQuoteProvincialiDipendente = 0;
                            appoggio.ritenutprinevani[7, 1] += Math.Round((qqimp * cassaedilicontr.CtrQuoteProvincialiDipendente ?? 0) / 100, 2);

                            qqimp = appoggio.imponibilisociali[7, 1];
                            if (cassaedilicontr.CtrQuoteNazionaliImponibile == "P") qqimp = appoggio.imponibilisociali[1, 1];
                            if (cassaedilicontr.CtrQuoteNazionaliImponibile == "C") qqimp = appoggio.imponibilisociali[7, 2];
                            if (cassaedilicontr.CtrQuoteNazionaliDipendente == null) cassaedilicontr.CtrQuoteNazionaliDipendente = 0;
                            appoggio.ritenutprinevani[7, 1] += Math.Round((qqimp * cassaedilicontr.CtrQuoteNazionaliDipendente ?? 0) / 100, 2);
                        }

                        // The company total rate minus the share kept in the FSN field from June
                        // 2019 onward, plus the apprentice rate where it applies. Components
                        // billed on the P or C bases are then moved out of the total into their
                        // own groups.
                        decimal? contribcessazione = cassaedilicontr.CtrAziendaCtrTot;
                        if (AnnoCorrente > 2019 || (AnnoCorrente == 2019 && MeseCorrente > 5))
                            contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro4Azienda);
                        if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa))
                        {
                            switch (DipendenteCorrente.Contratto.TipoEdilizia)
                            {
                                case "02":
                                    contribcessazione = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione, cassaedilicontr.CtrApprendistiArtigiani);
                                    break;
                                default:
                                    contribcessazione = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione, cassaedilicontr.CtrApprendistiIndustria);
                                    break;
                            }
                        }

                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(contribcessazione))
                        {
                            decimal? contribcessazione_cassa = 0;
                            decimal? contribcessazione_naz = 0;
                            if (cassaedilicontr.CtrCassaEdileImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrCassaEdileAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrCassaEdileAzienda);
                            }
                            else if (cassaedilicontr.CtrCassaEdileImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrCassaEdileAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrCassaEdileAzienda);
                            }
                            if (cassaedilicontr.CtrQuoteProvincialiImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrQuoteProvincialiAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrQuoteProvincialiAzienda);
                            }
                            else if (cassaedilicontr.CtrQuoteProvincialiImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrQuoteProvincialiAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrQuoteProvincialiAzienda);
                            }
                            if (cassaedilicontr.CtrQuoteNazionaliImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrQuoteNazionaliAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrQuoteNazionaliAzienda);
                            }
                            else if (cassaedilicontr.CtrQuoteNazionaliImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrQuoteNazionaliAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrQuoteNazionaliAzienda);
                            }
                            if (cassaedilicontr.CtrApeImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrApeAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrApeAzienda);
                            }
                            else if (cassaedilicontr.CtrApeImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrApeAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrApeAzienda);
                            }
                            if (cassaedilicontr.CtrApesImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrApesAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrApesAzienda);
                            }
                            else if (cassaedilicontr.CtrApesImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrApesAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrApesAzienda);
                            }
                            if (cassaedilicontr.CtrFormazioneImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrFormazioneAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrFormazioneAzienda);
                            }
                            else if (cassaedilicontr.CtrFormazioneImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrFormazioneAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrFormazioneAzienda);
                            }
                            if (cassaedilicontr.CtrCptImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrCptAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrCptAzienda);
                            }
                            else if (cassaedilicontr.CtrCptImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrCptAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrCptAzienda);
                            }
                            if (cassaedilicontr.CtrAltro1Imponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro1Azienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrAltro1Azienda);
                            }
                            else if (cassaedilicontr.CtrAltro1Imponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro1Azienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrAltro1Azienda);
                            }
                            if (cassaedilicontr.CtrAltro2Imponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro2Azienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrAltro2Azienda);
                            }
                            else if (cassaedilicontr.CtrAltro2Imponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro2Azienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrAltro2Azienda);
                            }
                            if (cassaedilicontr.CtrAltro3Imponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro3Azienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrAltro3Azienda);
                            }
                            else if (cassaedilicontr.CtrAltro3Imponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro3Azienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrAltro3Azienda);
                            }

                            // Each rate group is applied to bridator own base: E to the construction
                            // base, P to the INPS base and C to the increased base.
                            q4 = Math.Round(appoggio.imponibilisociali[7, 1] * contribcessazione.Value / 100, 2);
                            q4 += Math.Round(appoggio.imponibilisociali[1, 1] * contribcessazione_cassa.Value / 100, 2);
                            q4 += Math.Round(appoggio.imponibilisociali[7, 2] * contribcessazione_naz.Value / 100, 2);

                            if ((AnnoCorrente > 2019 || (AnnoCorrente == 2019 && MeseCorrente > 5)) &&
                                DipendenteCorrente.RapportoLavoro.Stato != "P")
                            {
                                // FSN hours: with hours at another fund, only this payslip's hours
                                // count. Otherwise hours are topped up to at least 120 in total,
                                // minus hours at other funds. Example: 80 here and 20 elsewhere
                                // gives 120 - 20 = 100.
                                decimal? oredacalcolare = null;
                                if (CedolinoCorrente.swOreAltraCassa == true)
                                {
                                    oredacalcolare = CedolinoCorrente.OreLavorate;
                                }
                                else
                                {
                                    decimal? orealtrecasse = provider.GetAltreOreEdiliLavorate(CedolinoCorrente);
                                    oredacalcolare = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.OreLavorate, orealtrecasse);

                                    if (oredacalcolare < 120)
                                        oredacalcolare = Libreria.FunzioniNumeriche.SottraiValore(bfu, orealtrecasse);
                                    else
                                        oredacalcolare = Libreria.FunzioniNumeriche.SottraiValore(oredacalcolare, orealtrecasse);
                                }

                                // Licence 686 always uses the hours actually worked.
                                if (InfoGlobali.LicenzaUso == "686")
                                    oredacalcolare = CedolinoCorrente.OreLavorate;

                                fsn = (oredacalcolare * CedolinoCorrente.RetribuzioneOraria) * cassaedilicontr.CtrAltro4Azienda / bfv;
                                fsn = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(fsn), 2);
                                q4 = (q4 + fsn).Value;

                            }

                            if (cassaedilicontr.CtrApeAzienda != null &&
                                (AnnoCorrente > 2016 || (AnnoCorrente == 2016 && MeseCorrente >= 5)) &&
                                DipendenteCorrente.RapportoLavoro.Stato != "P")
                            {
                                // The APE base excludes subject absence hours at the hourly rate,
                                // except for IdProvincia 4.
                                decimal? imponibile_ape = appoggio.imponibilisociali[7, 1];
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.OreAssenzaEdiliSoggette) && !(casseedili.IdProvincia == 4))
                                {
                                    imponibile_ape = imponibile_ape - (DipendenteCorrente.Minimi.RetribuzioneOraria * cedolinocorrente.OreAssenzaEdiliSoggette);
                                }
                                contribcessazione_ape = Math.Round(Libreria.FunzioniNumeriche.ToDecimal(imponibile_ape) * cassaedilicontr.CtrApeAzienda.Value / 100, 2);
                                // The APE minimum applies only without hours at other funds, and
                                // only if the employee was not hired late or dismissed early in
                                // the month and did not have too many absence hours. The day and
                                // hour limits change from April 2019.
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(cassaedilicontr.ContributoMinimoApe))
                                {
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(provider.GetAltreOreEdiliLavorate(CedolinoCorrente)))
                                    {
                                        if (contribcessazione_ape < cassaedilicontr.ContributoMinimoApe)
                                        {
                                            bool ctr_minimo_ape = true;
                                            decimal oreapecig = Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreCig) + Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreMalattia) + Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreInfortunio) +
                                                                                                                    Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAltriEventi);
                                            oreapecig = oreapecig + Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.FerieMese) + Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.PermessiMese);
                                            if (AnnoCorrente < 2019 || (AnnoCorrente == 2019 && MeseCorrente < 4))
                                            {
                                                if (DipendenteCorrente.DataAssunzione.Year == AnnoCorrente && DipendenteCorrente.DataAssunzione.Month == MeseCorrente && DipendenteCorrente.DataAssunzione.Day > 15)
                                                    ctr_minimo_ape = false;
                                                if (DipendenteCorrente.DataLicenziamento != null && DipendenteCorrente.DataLicenziamento.Value.Year == AnnoCorrente && DipendenteCorrente.DataLicenziamento.Value.Month == MeseCorrente && DipendenteCorrente.DataLicenziamento.Value.Day < 15)
                                                    ctr_minimo_ape = false;
                                                if (oreapecig > 80) ctr_minimo_ape = false;
                                            }
                                            else
                                            {
                                                if (DipendenteCorrente.DataAssunzione.Year == AnnoCorrente && DipendenteCorrente.DataAssunzione.Month == MeseCorrente && DipendenteCorrente.DataAssunzione.Day > 13)
                                                    ctr_minimo_ape = false;
                                                if (DipendenteCorrente.DataLicenziamento != null && DipendenteCorrente.DataLicenziamento.Value.Year == AnnoCorrente && DipendenteCorrente.DataLicenziamento.Value.Month == MeseCorrente && DipendenteCorrente.DataLicenziamento.Value.Day < 19)
                                                    ctr_minimo_ape = false;
                                                if (oreapecig > 60) ctr_minimo_ape = false;
                                            }

                                            if (ctr_minimo_ape == true)
                                            {
                                                // The shortfall up to the minimum is added to the
                                                // company contribution.
                                                q4 = q4 + (cassaedilicontr.ContributoMinimoApe.Value - contribcessazione_ape.Value);
                                                contribcessazione_ape = cassaedilicontr.ContributoMinimoApe;
                                            }
                                        }
                                    }
                                }
                            }
                        }

                        decimal? ctraz = null;
                        // Association fees apply only for payment types F and S. Both P and C use
                        // the INPS base.
                        switch (AttivitaCorrente.TipoVersamentoANCE)
                        {
                            case "F":
                                ctraz = cassaedilicontr.CtrAssociativiFuoriProvincia;
                                break;

                            case "S":
                                ctraz = cassaedilicontr.CtrAssociativi;
                                break;
                        }
                        if (ctraz != null)
                        {
                            decimal idasso = appoggio.imponibilisociali[7, 1];
                            if (cassaedilicontr.CtrAssociativiImponibile == "P") idasso = appoggio.imponibilisociali[1, 1];
                            if (cassaedilicontr.CtrAssociativiImponibile == "C") idasso = appoggio.imponibilisociali[1, 1];

                            contributoaggiuntivo2 = Math.Round(((idasso * ctraz) / 100) ?? 0, 2);
                        }
                    }

                    // The construction entity row is written only when there is an employee
                    // deduction or a company contribution.
                    if (appoggio.ritenutprinevani[7, 1] != 0 || q4 != 0)
                    {
                        Model.Cedolinienti x4 = new Model.Cedolinienti();
                        x4.Tipo = "E";
                        x4.NumeroImponibile1 = 4;
                        x4.Imponibile1 = appoggio.imponibilisociali[7, 1];
                        x4.ContributoDipendente1 = appoggio.ritenutprinevani[7, 1];
                        x4.ContributoAzienda1 = q4;
                        x4.ContributoAzienda2 = contributoaggiuntivo2;
                        x4.ContributoApe = contribcessazione_ape;
                        x4.ContributoFSN = fsn;

                        if (DipendenteCorrente.RapportoLavoro.Stato != "P")
                        {
                            // IdLivello.Value throws when the level is unset.
                            decimal? contribprevedi = provider.GetContributoPrevedi(DipendenteCorrente.Rapportolavorovarianti.IdLivello.Value, new DateTime(AnnoCorrente, MeseCorrente, 1));
                            if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa))
                            {
                                if (AnnoCorrente > 2022 || (AnnoCorrente == 2022 && MeseCorrente > 3))
                                    contribprevedi = bfw;
                            }

                            if (contribprevedi == null && cassaedilimin != null)
                                contribprevedi = cassaedilimin.ContributoPrevedi;

                            if (contribprevedi != null)
                            {
                                // The Prevedi amount scales hours over 173 monthly hours and is
                                // increased by 1.185. Ten percent is added to the solidarity total
                                // and an S 106 entry is posted.
                                x4.ContributoAzienda3 = contribprevedi / 173 * 1.185M * CedolinoCorrente.OreLavorate;
                                x4.ContributoAzienda3 = Math.Round(x4.ContributoAzienda3 ?? 0, 2);
                                CedolinoCorrente.Piede.ContributoSolidarietaPrevCompl = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede
                                        .ContributoSolidarietaPrevCompl, x4.ContributoAzienda3 * 0.10M);
                                AggiungiVoceCorpoAutomatica("S", 106, x4.ContributoAzienda3);
                            }
                        }

                        if (appoggio.imponibilisociali[7, 2] != 0) x4.Imponibile2 = appoggio.imponibilisociali[7, 2];

                        CedolinoCorrente.Enti.Add(x4);
                    }
                }
            }

            // Construction employees with sickness type other than O get only Prevedi and the
            // health fund. For type A payslips there is no base amount, only the thirteenth and
            // fourteenth month share.
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia != "O" &&
                AttivitaCorrente.TipoPaghe != "T" && DipendenteCorrente.RapportoLavoro.Stato == "F" &&
                (!Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.OreRetribuite) ||
                (Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.OreRetribuite) && cedolinitipicorrente.Tipo == "A")))
            {
                Model.Cedolinienti x4 = new Model.Cedolinienti();
                x4.Tipo = "E";
                x4.NumeroImponibile1 = 4;
                decimal? contribprevedi = provider.GetContributoPrevedi(DipendenteCorrente.Rapportolavorovarianti.IdLivello.Value, new DateTime(AnnoCorrente, MeseCorrente, 1));
                if (contribprevedi != null)
                {
                    if (DipendenteCorrente.PercentualePartTime != 100)
                        contribprevedi = Libreria.FunzioniNumeriche.Arrotonda(contribprevedi.Value * (dipendentecorrente.PercentualePartTime / 100), 2);

                    if (cedolinitipicorrente.Tipo != "A") x4.ContributoAzienda3 = contribprevedi ?? 0;

                    decimal? contribprevedi_aggiuntivo = null;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.TredicesimaMese))
                        contribprevedi_aggiuntivo = (contribprevedi * cedolinocorrente.TredicesimaMese ?? 0) / bfx;

                    // When both thirteenth and fourteenth month pay are present, only the
                    // fourteenth counts, because this overwrites the earlier value.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.QuattordicesimaMese))
                        contribprevedi_aggiuntivo = (contribprevedi * cedolinocorrente.QuattordicesimaMese ?? 0) / bfx;

                    if (contribprevedi_aggiuntivo != null)
                    {
                        x4.ContributoAzienda3 = Libreria.FunzioniNumeriche.AggiungiValore(x4.ContributoAzienda3, contribprevedi_aggiuntivo);
                    }

                    // The row is added before ContributoAzienda2 is set below, and that later
                    // value still lands on the same object.
                    CedolinoCorrente.Enti.Add(x4);

                    CedolinoCorrente.Piede.ContributoSolidarietaPrevCompl = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.ContributoSolidarietaPrevCompl, x4.ContributoAzienda3 * 0.10M);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(x4.ContributoAzienda3))
                        AggiungiVoceCorpoAutomatica("S", 106, x4.ContributoAzienda3);
                }

                // Without a Prevedi value the row is never added, so this health-fund amount is
                // never saved.
                if (AnnoCorrente >= 2019 && dipendentecorrente.EnteEdile != null && dipendentecorrente.EnteEdile.FondoSanitarioNazionaleImpiegati != null)
                {
                    x4.ContributoAzienda2 = Libreria.FunzioniNumeriche.Arrotonda(DipendenteCorrente.Minimi.RetribuzioneMensile *
                        (DipendenteCorrente.EnteEdile.FondoSanitarioNazionaleImpiegati.Value / 100), 2);
                }
            }

            // INIZIO GESTIONE PREMI ==
            if (appoggio.ammontarepremi != 0)
            {
                // Bonus base is the bonus minus bridator employee contribution. Example: 1000 at 9.19
                // gives 91.90, so 908.10.
                appoggio.contributipremi = Math.Round(appoggio.ammontarepremi * (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore ?? 0) / 100, 2);
                appoggio.imponibilepremi = appoggio.ammontarepremi - appoggio.contributipremi;

                decimal im_premi = DatoStorico(StoricoCedoliniFiscale, "ImponibilePremi") + DatoRapportiPrecedenti("ImponibilePremi");
                decimal imponibilepremiprimache = im_premi + appoggio.imponibilepremi;

                // Only up to 3000 per year gets the reduced tax. Example: 2500 already used leaves
                // 500. Excluded employees get 0. A negative bonus base is left as it is.
                if (imponibilepremiprimache > 3000)
                {
                    decimal ddd = 3000 - im_premi;
                    if (ddd < 0 || appoggio.swesclusionedetassazionepremi == true) ddd = 0;
                    if (appoggio.imponibilepremi > 0) appoggio.imponibilepremi = ddd;
                }

                if (appoggio.imponibilepremi != 0)
                {
                    decimal aliqpremi = 10;
                    // The bonus rate is 10 percent, or 5 percent from 2023. The amount leaves the
                    // ordinary taxable income.
                    if (AnnoCorrente >= 2023) aliqpremi = 5;

                    appoggio.ritenutepremi = Math.Round(appoggio.imponibilepremi * aliqpremi / 100, 2);
                    appoggio.imponibilifiscali[1] = appoggio.imponibilifiscali[1] - appoggio.imponibilepremi;
                }
            }
            // FINE GESTIONE PREMI ==

            // INIZIO GESTIONE FORMA GLOBALE ==
            if (appoggio.ammontaremance != 0 && appoggio.swesclusionedetassazionemance != true)
            {
                // Tips are taxed at 5 percent in full with no yearly cap, and removed from the
                // ordinary taxable income.
                appoggio.imponibilemance = appoggio.ammontaremance;
                appoggio.ritenutemance = Math.Round((appoggio.imponibilemance * 5 / 100), 2);
                appoggio.imponibilifiscali[1] = appoggio.imponibilifiscali[1] - appoggio.imponibilemance;
            }
            // FINE GESTIONE FORMA GLOBALE ==
        }
    }
}
