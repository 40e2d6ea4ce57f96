using System;
using System.Linq;
using System.Windows;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using CalcoloCedolini.Model;
using CalcoloCedolini.DataAccess;
using LibreriaPaghe;
using Libreria;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {

        //calcolo imponibili contributivi
        void CalcoloContributiCollaboratori(AppoggioImponibili appoggio)
        {
            // The IVS contribution base is capped at this yearly ceiling, counting what was
            // already paid this year plus what came from earlier employment relationships.
            decimal massimaleIvs = DatiVigenti.MassimaleIvs;

            // The combined base of rows 1 and 3 is checked against the ceiling. Row 1 alone is
            // kept in imp1 as the starting point for the accident-insurance base.
            decimal imp0 = appoggio.imponibilisociali[1, 1] + appoggio.imponibilisociali[3, 1];
            decimal imp1 = appoggio.imponibilisociali[1, 1];

            decimal cumulatoMaxUL = 0, cumulatoMax;
            cumulatoMax = DatoStorico(StoricoCedolini, "ImponibilprineVane") + DatoRapportiPrecedenti("ImponibilprineVane");
            cumulatoMaxUL = cumulatoMax;


            // Only the part of the ceiling still unused this year can be charged. For example,
            // with a ceiling of 100000, 98000 already accrued and 5000 this month, the base
            // becomes 2000. A base that is already over the ceiling becomes 0, never negative.
            if (cumulatoMax + imp0 > massimaleIvs)
            {
                imp0 = massimaleIvs - cumulatoMax;
                if (imp0 < 0)
                    imp0 = 0;
            }
            else if (cumulatoMax + imp0 < cumulatoMaxUL + imp0)
            {
                imp0 = cumulatoMaxUL + imp0 - cumulatoMax;
                if (imp0 + cumulatoMax > massimaleIvs)
                    imp0 = massimaleIvs - cumulatoMax;
            }

            // Relationship types D1 and D3 use fixed rates and split the contribution between
            // worker and employer. Every other type uses the qualification's rates.
            if (!(DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D1" || DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D3"))
            {
                appoggio.imponibilisociali[1, 1] = imp0;
                // The worker bears a share of the total rate. For AC qualifications that share is
                // 45%: 1000 * 33 * 45 / 10000 = 148.50. For all others it is one third: 1000 * 33
                // / 300 = 110.00.
                if (DipendenteCorrente.Qualifica.Codice.StartsWith("AC"))
                    appoggio.ritenutprinevani[1, 1] = Math.Round(appoggio.imponibilisociali[1, 1] * DipendenteCorrente.Qualifica.Contributi.CtrTotale * 45 / 10000, 2);
                else
                    appoggio.ritenutprinevani[1, 1] = Math.Round(appoggio.imponibilisociali[1, 1] * DipendenteCorrente.Qualifica.Contributi.CtrTotale / 300, 2);

                // A contribution entry is added only when some base remains after the ceiling.
                if (imp0 > 0)
                {
                    Cedolinienti NuovoEnte = new Cedolinienti() { Tipo = "I" };
                    NuovoEnte.NumeroImponibile1 = 1;
                    NuovoEnte.Imponibile1 = appoggio.imponibilisociali[1, 1];
                    NuovoEnte.ContributoDipendente1 = appoggio.ritenutprinevani[1, 1];
                    this.CedolinoCorrente.Enti.Add(NuovoEnte);
                }

                decimal imponibile;
                imponibile = appoggio.imponibilisociali[1, 1];

                if (imponibile != 0)
                {
                    CedolinoCorrente.Piede.AliquotaContributoInps = DipendenteCorrente.Qualifica.Contributi.CtrTotale;
                    // The footer shows the whole contribution at the full rate, not just the
                    // worker's share.
                    CedolinoCorrente.Piede.ContributoInps = Math.Round(imponibile * DipendenteCorrente.Qualifica.Contributi.CtrTotale / 100, 2);
                }



                // The minimum and maximum accident-insurance bases apply only when the worker has
                // an insurance rate.
                if (DipendenteCorrente.TassoInail != 0)
                {
                    decimal minimale, massimale;
                    minimale = DatiVigenti.MinimaleInail;
                    massimale = DatiVigenti.MassimaleInail;

                    // The yearly limits are scaled to the compensation period. M means one
                    // twelfth, A means the whole year, and P means the number of months covered.
                    // Any other value removes both limits.
                    switch (DipendenteCorrente.Rapportolavorovarianti.TipoMinimaleCollaboratori)
                    {
                        case "M":
                            minimale = Math.Round(minimale / 12, 2);
                            massimale = Math.Round(massimale / 12, 2);
                            break;
                        case "A":
                            break;
                        case "P":
                            {
                                int tempM1 = 1;
                                int tempM2 = 1;

                                if (CedolinoCorrente.DataInizioCompenso != null && CedolinoCorrente.DataFineCompenso != null)
                                {
                                    DateTime dateTime1 = CedolinoCorrente.DataInizioCompenso.Value;
                                    DateTime dateTime2 = CedolinoCorrente.DataFineCompenso.Value;

                                    tempM1 = dateTime1.Month;
                                    tempM2 = dateTime2.Month;

                                    // A period that crosses the year end is counted across it.
                                    // November to February gives 14 - 11 + 1 = 4 months. Without
                                    // both dates the period counts as one month.
                                    if (tempM2 < tempM1)
                                        tempM2 += 12;

                                    tempM1 = tempM2 - tempM1 + 1;
                                }
                                minimale = Math.Round(minimale / 12 * tempM1, 2);
                                massimale = Math.Round(massimale / 12 * tempM1, 2);
                                break;
                            }
                        default:
                            minimale = 0;
                            massimale = 0;
                            break;

                    }

                    // A non-zero percentage scales both limits. For example, 50 halves them.
                    if (DipendenteCorrente.Rapportolavorovarianti.PercentualeMinimaleCollaboratori != null && DipendenteCorrente.Rapportolavorovarianti.PercentualeMinimaleCollaboratori != 0)
                    {
                        minimale = Math.Round(minimale * DipendenteCorrente.Rapportolavorovarianti.PercentualeMinimaleCollaboratori.Value / 100, 2);
                        massimale = Math.Round(massimale * DipendenteCorrente.Rapportolavorovarianti.PercentualeMinimaleCollaboratori.Value / 100, 2);
                    }

                    // A limit of zero means that limit does not apply.
                    if (minimale != 0)
                        if (imp1 < minimale)
                            imp1 = minimale;
                    if (massimale != 0)
                        if (imp1 > massimale)
                            imp1 = massimale;
                }

                appoggio.imponibilisociali[3, 1] = imp1;

                // The insurance rate is per thousand. The AC share is 45%. For others the worker
                // bears one third: 1000 * 6 / 3000 = 2.00.
                if (DipendenteCorrente.Qualifica.Codice.StartsWith("AC"))
                    appoggio.ritenutprinevani[3, 1] = Math.Round(appoggio.imponibilisociali[3, 1] * DipendenteCorrente.TassoInail * 45 / 100000, 2);
                else
                    appoggio.ritenutprinevani[3, 1] = Math.Round(appoggio.imponibilisociali[3, 1] * DipendenteCorrente.TassoInail / 3000, 2);

                if (appoggio.ritenutprinevani[3, 1] != 0)
                {
                    // A further 1% is added to any non-zero insurance amount, so 2.00 becomes
                    // 2.02.
                    appoggio.ritenutprinevani[3, 1] = Math.Round(appoggio.ritenutprinevani[3, 1] * 1.01M, 2);
                    if (imp1 > 0)
                    {
                        Cedolinienti NuovoEnte = new Cedolinienti() { Tipo = "N" };
                        NuovoEnte.NumeroImponibile1 = 3;
                        NuovoEnte.Imponibile1 = appoggio.imponibilisociali[3, 1];
                        NuovoEnte.ContributoDipendente1 = appoggio.ritenutprinevani[3, 1];
                        this.CedolinoCorrente.Enti.Add(NuovoEnte);
                    }
                }
            }
            else
            {//"D1" || "D3"

                decimal imponibiledidatiretributivi = 0;
                decimal perc1 = 25M;

                if (DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D3")
                    perc1 = 24M;

                if (appoggio.imponibilisociali[1, 1] > 0)
                {
                    // Here the worker pays one third of the fixed rate and the employer pays the
                    // rest. With 1000 at 25%: the total is 250.00, the worker pays 83.33 and the
                    // employer 166.67.
                    appoggio.ritenutprinevani[1, 1] = Math.Round(appoggio.imponibilisociali[1, 1] * perc1 / 300, 2);
                    Cedolinienti NuovoEnte = new Cedolinienti() { Tipo = "I" };
                    NuovoEnte.NumeroImponibile1 = 1;
                    NuovoEnte.Imponibile1 = appoggio.imponibilisociali[1, 1];
                    NuovoEnte.ContributoDipendente1 = appoggio.ritenutprinevani[1, 1];
                    NuovoEnte.ContributoAzienda1 = Math.Round(appoggio.imponibilisociali[1, 1] * perc1 / 100, 2) - NuovoEnte.ContributoDipendente1;
                    this.CedolinoCorrente.Enti.Add(NuovoEnte);

                    CedolinoCorrente.Piede.AliquotaContributoInps = DipendenteCorrente.Qualifica.Contributi.CtrTotale;
                    // The footer total for D1 and D3 is the sum of worker and employer amounts,
                    // not a rate times a base.
                    imponibiledidatiretributivi += Libreria.FunzioniNumeriche.ToDecimal(NuovoEnte.ContributoAzienda1) + Libreria.FunzioniNumeriche.ToDecimal(NuovoEnte.ContributoDipendente1);
                }

                if (appoggio.imponibilisociali[3, 1] > 0)
                {
                    appoggio.ritenutprinevani[3, 1] = Math.Round(appoggio.imponibilisociali[3, 1] * 2.03M / 300, 2);
                    Cedolinienti NuovoEnte = CedolinoCorrente.Enti.First(x => x.Tipo == "I");
                    NuovoEnte.NumeroImponibile2 = 3;
                    NuovoEnte.Imponibile2 = appoggio.imponibilisociali[3, 1];
                    NuovoEnte.ContributoDipendente2 = appoggio.ritenutprinevani[3, 1];
                    NuovoEnte.ContributoAzienda2 = Math.Round(appoggio.imponibilisociali[3, 1] * 2.03M / 100, 2) - NuovoEnte.ContributoDipendente2;
                    imponibiledidatiretributivi += Libreria.FunzioniNumeriche.ToDecimal(NuovoEnte.ContributoAzienda2) + Libreria.FunzioniNumeriche.ToDecimal(NuovoEnte.ContributoDipendente2);
                }

                CedolinoCorrente.Piede.ContributoInps = imponibiledidatiretributivi;
            }
        }


        //contributi collab domestici
        void CalcoloContributiDomestici(AppoggioImponibili appoggio)
        {
            int LIMITEORE = 26;

            // Domestic contributions are computed only for payslips of type O.
            if (CedolinitipiCorrente.Tipo != "O")
                return;

            // Paid days are capped at 26 before they are copied into the buffer.
            if (this.CedolinoCorrente.GiorniRetribuiti > LIMITEORE)
                this.CedolinoCorrente.GiorniRetribuiti = LIMITEORE;

            DipendenteCorrente.Buffer[24] = (decimal)(CedolinoCorrente.GiorniAnf.Value);
            DipendenteCorrente.Buffer[36] = CedolinoCorrente.OreLavorate.Value;
            DipendenteCorrente.Buffer[37] = CedolinoCorrente.GiorniLavorati.Value;
            DipendenteCorrente.Buffer[41] = CedolinoCorrente.OreRetribuite.Value;
            DipendenteCorrente.Buffer[42] = CedolinoCorrente.GiorniRetribuiti.Value;

            // Without contribution tables for the current year, nothing is recorded.
            Contributidomestici MieTabelle = provider.CaricaContributiDomestici(AnnoCorrente);
            if (MieTabelle == null)
                return;
            decimal temp = 0;
            decimal QuotaDipendente = 0;
            decimal QuotaAzienda = 0;
            // When either buffer condition holds, the flat rates of the 24 table apply per paid
            // hour and the pay bands are skipped.
            if (DipendenteCorrente.Buffer[98] == 100 || DipendenteCorrente.Buffer[99] > 24)
            {
                QuotaDipendente = CedolinoCorrente.OreRetribuite.Value * MieTabelle.QuotaDipendente24;
                QuotaAzienda = MieTabelle.QuotaAzienda24;
                if (DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici == null || DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici == false)
                    QuotaAzienda += MieTabelle.QuotaCuaf24;
                if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null)
                    QuotaAzienda += Libreria.FunzioniNumeriche.ToDecimal(MieTabelle.QuotaTD4);
                temp = QuotaAzienda * CedolinoCorrente.OreRetribuite.Value;
            }
            else
            {
                // The hourly pay includes one twelfth for the extra monthly payment: 9.00 + 0.75 =
                // 9.75. That figure picks the band.
                decimal importoorario = DipendenteCorrente.Minimi.RetribuzioneOraria + Math.Round(DipendenteCorrente.Minimi.RetribuzioneOraria / 12, 2);
                if (importoorario <= MieTabelle.ValoreOrario1)
                {
                    QuotaAzienda = MieTabelle.QuotaAzienda1;
                    if (DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici != true)
                        QuotaAzienda += MieTabelle.QuotaCuaf1;
                    if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null)
                        QuotaAzienda += Libreria.FunzioniNumeriche.ToDecimal(MieTabelle.QuotaTD1);
                    QuotaDipendente = MieTabelle.QuotaDipendente1;
                }
                else if (importoorario <= MieTabelle.ValoreOrario2)
                {
                    QuotaAzienda = MieTabelle.QuotaAzienda2;
                    if (DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici != true)
                        QuotaAzienda += MieTabelle.QuotaCuaf2;
                    if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null)
                        QuotaAzienda += Libreria.FunzioniNumeriche.ToDecimal(MieTabelle.QuotaTD2);
                    QuotaDipendente = MieTabelle.QuotaDipendente2;
                }
                else
                {
                    QuotaAzienda = MieTabelle.QuotaAzienda3;
                    if (DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici != true)
                        QuotaAzienda += MieTabelle.QuotaCuaf3;
                    if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null)
                        QuotaAzienda += Libreria.FunzioniNumeriche.ToDecimal(MieTabelle.QuotaTD3);
                    QuotaDipendente = MieTabelle.QuotaDipendente3;
                }

                QuotaDipendente = QuotaDipendente * CedolinoCorrente.OreRetribuite.Value;
                temp = QuotaAzienda * CedolinoCorrente.OreRetribuite.Value;
            }
            // Both amounts are rounded only after multiplying by hours, so per-hour rounding
            // errors do not add up.
            QuotaDipendente = Math.Round(QuotaDipendente, 2);
            temp = Math.Round(temp, 2);
            appoggio.ritenutprinevani[1, 1] = QuotaDipendente;
            appoggio.ritenuteazienda[1, 1] = temp;
            CedolinoCorrente.Enti.Add(new Cedolinienti() { Tipo = "I", Imponibile1 = appoggio.imponibilisociali[1, 1], ContributoDipendente1 = QuotaDipendente, ContributoAzienda1 = temp });


        }



        //conguaglio IVS aggiuntivo 
        void CalcoloConguaglioInps(AppoggioImponibili appoggio)
        {
            // Used only to post the negated adjustment as a reduction.
            int segno = -1;

            if (this.AttivitaCorrente.TipoPaghe == "P" || this.AttivitaCorrente.TipoPaghe == "D")
                return;

            decimal minimale, massimale;

            minimale = DatiVigenti.LimiteIvsAggiuntivo;
            massimale = DatiVigenti.MassimaleIvs;

            if (DipendenteCorrente.EntePrevidenziale == null)
                return;

            // For these tax codes the ceiling is raised high enough that it never caps the base.
            if (DipendenteCorrente.Anagrafica.CodiceFiscale == "AAAAAA00A00A000A" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "BBBBBB00B00B000B" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "CCCCCC00C00C000C" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "DDDDDD00D00D000D" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "EEEEEE00E00E000E" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "FFFFFF00F00F000F" ||
                 DipendenteCorrente.Anagrafica.CodiceFiscale == "GGGGGG00G00G000G"
                )
                massimale = 999999;

            // Without a worker rate there is no additional contribution to adjust.
            if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore == null || DipendenteCorrente.Qualifica.Contributi.CtrLavoratore == 0)
                return;

            decimal cumulatoInps = 0, cumulato = 0, calcolato = 0, conguaglio = 0;

            cumulatoInps = DatoStorico(StoricoCedolini, "ImponibilprineVane");
            cumulatoInps += DatoRapportiPrecedenti("ImponibilprineVane");

            // Bases in rows 1 to 6 of the current payslip are added to the year-to-date total.
            for (int i = 1; i < 7; i++)
            {
                cumulatoInps += appoggio.imponibilisociali[i, 1];
            }

            cumulato = DatoStorico(StoricoCedolini, "ImponibileIvsAggiuntivo");
            cumulato += DatoRapportiPrecedenti("ImponibileIvsAggiuntivo");
            if(this.CedolinoCorrente.Piede.ImponibileIvsAggiuntivo != null)
                cumulato += this.CedolinoCorrente.Piede.ImponibileIvsAggiuntivo.Value;

            // This is skipped while the yearly base stays at or below the threshold and nothing
            // has been charged yet.
            if (cumulatoInps <= minimale && cumulato == 0)
                return;
            if (cumulatoInps > massimale)
                cumulatoInps = massimale;

            // Only the part of the base between the threshold and the ceiling owes the additional
            // contribution. The adjustment is what was charged minus what was owed.
            calcolato = cumulatoInps - minimale;
            if (calcolato < 0) calcolato = 0;
            conguaglio = cumulato - calcolato;

            if (conguaglio == 0)
                return;

            // The base difference becomes an amount at 1%, so -1500 becomes -15.00. Adjustments
            // already posted this year are then subtracted, so only the remaining difference is
            // applied.
            conguaglio = Math.Round(conguaglio / 100, 2);
            conguaglio -= DatoStorico(StoricoCedolini, "ConguaglioIvsAggiuntivo");

            if (conguaglio == 0)
                return;

            // The adjustment also changes the first taxable base, in either direction.
            appoggio.imponibilifiscali[1] += conguaglio;

            // Refunds and charges use different item codes, and the item always carries a positive
            // amount.
            if (conguaglio < 0)
                AggiungiVoceCorpoAutomatica("I", 3, conguaglio * -1, null);
            else
                AggiungiVoceCorpoAutomatica("I", 4, conguaglio, null);


            CedolinoCorrente.Piede.ConguaglioIvsAggiuntivo = conguaglio;

            // For exemption code R900 the opposite of the adjustment is added to the contribution
            // reduction.
            if (DipendenteCorrente.Qualifica.CodiceEsenzioneInps == "R900")
                CedolinoCorrente.Piede.RiduzioneInps = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RiduzioneInps, (CedolinoCorrente.Piede.ConguaglioIvsAggiuntivo * segno));
        }

    }
}
