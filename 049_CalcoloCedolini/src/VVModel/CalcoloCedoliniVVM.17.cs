using CalcoloCedolini.Model;
using Libreria;
using LibreriaPaghe;
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {

        #region Metodi Privati

        private void CalcoloRitenutaEnpals(AppoggioImponibili appoggio)
        {
            // The most recent rate table whose year is not later than the current year is used. If
            // there is none, nothing is recorded.
            var rit = ListaRitenuteEnpals.Where(x => x.Anno <= AnnoCorrente).OrderByDescending(o => o.Anno).FirstOrDefault();
            if (rit == null) return;
            // Insurance qualifications W, 5 and R produce no entry at all.
            if (DipendenteCorrente.Qualifica.QualificaAssicurativa == "W" || DipendenteCorrente.Qualifica.QualificaAssicurativa == "5" || DipendenteCorrente.Qualifica.QualificaAssicurativa == "R") return;
            var riga = rit.Contributi.FirstOrDefault(x => x.Qualifica.ToUpper() == DipendenteCorrente.Qualifica.CodiceEnpals.ToUpper());
            if (riga == null) return;
            // The entry is added to the payslip before any amounts are known. It is filled in
            // below only when the employee contributions are non-zero.
            var cedent = new Cedolinienti() { Tipo = "S" };
            CedolinoCorrente.Enti.Add(cedent);
            decimal MSollavDecreato = rit.MassimaleSolidarieta;
            // Annual ceilings are converted to daily values over 312 days and rounded to cents.
            decimal MSingg = decimal.Round(MSollavDecreato / 312, 2);
            decimal iVSaggiuntivo = DatiVigenti.LimiteIvsAggiuntivo;
            decimal MassIVSaggiuntivoGG = decimal.Round(iVSaggiuntivo / 312, 2);
            decimal MAssIVSGG = DatiVigenti.MassimaleIvs;
            decimal MassimaleGiornaliero = decimal.Round(MAssIVSGG / 312, 2);
            decimal minimaleGiorniero = rit.MinimaleGiornaliero;

            decimal ImponibileCS, ImponibileCS2, ImponibileCS3, DaVersareImpCS2, DaVersareImpCS3;
            ImponibileCS = ImponibileCS2 = ImponibileCS3 = DaVersareImpCS2 = DaVersareImpCS3 = default;
            decimal DaVersareLavD, DaVersareLavD2, DaVersareLavD3, DaVersareLavED, DaVersareLavED2, DaVersareLavED3;
            DaVersareLavD = DaVersareLavD2 = DaVersareLavD3 = DaVersareLavED = DaVersareLavED2 = DaVersareLavED3 = default;
            // A contractual minimum on the employment variant replaces the table's daily minimum.
            if (DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale != null)
                minimaleGiorniero = (decimal)DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale;
            bool swstandard = false;
            if (DipendenteCorrente.PercentualePartTime != 100) swstandard = true;
            if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoContribuzione))
                if (DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("G") || DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("H")) swstandard = true;
            decimal MinimaleGiornieroT;
            if (swstandard)
            {
                decimal ore = 40;
                if (DipendenteCorrente.Contratto.OreSettimanali != null)
                    ore = (decimal)DipendenteCorrente.Contratto.OreSettimanali;
                if (DipendenteCorrente.Rapportolavorovarianti.OreSettimanali != null)
                    ore = (decimal)DipendenteCorrente.Rapportolavorovarianti.OreSettimanali;
                // On the part-time or G/H path, the daily minimum is rescaled to the weekly hours,
                // treated as six working days, before being multiplied by Buffer[41]. For example,
                // 50.00 × 6 / 20 hours gives 15.00. The weekly hours come from the contract first,
                // then the employment variant overrides them, and the default is 40.
                MinimaleGiornieroT = Math.Round((minimaleGiorniero * 6) / ore, 2);
                MinimaleGiornieroT = Math.Round((MinimaleGiornieroT * DipendenteCorrente.Buffer[41]), 2);
            }
            else
            {
                MinimaleGiornieroT = Math.Round((minimaleGiorniero * DipendenteCorrente.Buffer[42]), 2);
            }
            // The contractual minimum lifts the first component only when the swammalato flag is
            // not set; otherwise the actual amount is kept, even if it is lower.
            if (!appoggio.swammalato)
                if (appoggio.imponibilisociali[1, 3] < MinimaleGiornieroT)
                    appoggio.imponibilisociali[1, 3] = MinimaleGiornieroT;
            // This is rounded to whole euros before the components are summed, so the minimum
            // comparison above uses the unrounded value.
            appoggio.imponibilisociali[1, 3] = Math.Round(appoggio.imponibilisociali[1, 3], 0);
            decimal cals = appoggio.imponibilisociali[1, 3];
            for (int ti = 2; ti < 7; ti++)
                cals += appoggio.imponibilisociali[ti, 3];
            decimal calenp;
            calenp = riga.ContributoAzienda1;
            if (DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != null && DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != 0)
            {
                // The employer rate for band 1 is reduced to the exemption percentage. For
                // example, a rate of 24 with 50% exemption gives 12.00. A percentage of null or 0
                // leaves the full rate.
                calenp = Libreria.FunzioniNumeriche.Arrotonda(calenp * (decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps / 100, 2);

            }
            switch (DipendenteCorrente.Qualifica.CodiceEnpals)
            {
                case "T":
                    ImponibileCS = DatoStoricoEnti("S") + DatoRapportiPrecedenti("ImponibilprineVane") + cals;
                    if (ImponibileCS > iVSaggiuntivo)
                    {
                        if (ImponibileCS > MAssIVSGG)
                            DaVersareImpCS2 = MAssIVSGG - iVSaggiuntivo;
                        else
                            DaVersareImpCS2 = ImponibileCS - iVSaggiuntivo;
                        // Band 2 is cumulative: the amounts already reported in earlier months and
                        // earlier employment relationships are subtracted, so only the new share
                        // is charged this month. For example, a band-2 figure of 3000 with 2000
                        // already reported gives 1000.
                        DaVersareImpCS2 = DaVersareImpCS2 - DatoStoricoEnti("S", colonna: "Imponibile2") - DatoRapportiPrecedenti("ImponibileIvsAggiuntivo");
                    }
                    if (ImponibileCS > MAssIVSGG)
                    {
                        if (ImponibileCS > MSollavDecreato)
                            DaVersareImpCS3 = MSollavDecreato - MAssIVSGG;
                        else
                            DaVersareImpCS3 = ImponibileCS - MAssIVSGG;
                        // Band 3 subtracts only the band-3 amounts already reported; earlier
                        // employment relationships are not deducted here.
                        DaVersareImpCS3 = DaVersareImpCS3 - DatoStoricoEnti("S", colonna: "Imponibile3");
                    }
                    // Both band shares are taken out of the first band so that each euro is
                    // charged once. The result is then floored at zero, together with the band
                    // shares, because the historical amounts can exceed the current figures.
                    cals -= DaVersareImpCS2;
                    cals -= DaVersareImpCS3;
                    if (cals < 0) cals = default;
                    if (DaVersareImpCS2 < 0) DaVersareImpCS2 = default;
                    if (DaVersareImpCS3 < 0) DaVersareImpCS3 = default;
                    DaVersareLavD = Math.Round(cals * riga.ContributoDipendente1 / 100, 2);
                    DaVersareLavED = Math.Round(cals * calenp / 100, 2);
                    DaVersareLavD2 = Math.Round(DaVersareImpCS2 * riga.ContributoDipendente2 / 100, 2);
                    DaVersareLavED2 = Math.Round(DaVersareImpCS2 * riga.ContributoAzienda2 / 100, 2);
                    DaVersareLavD3 = Math.Round(DaVersareImpCS3 * riga.ContributoDipendente3 / 100, 2);
                    DaVersareLavED3 = Math.Round(DaVersareImpCS3 * riga.ContributoAzienda3 / 100, 2);
                    break;
                case "Z":
                    // The annual thresholds are turned into period amounts by multiplying the
                    // daily value by Buffer[42] and rounding to whole euros. For example, 100.00 a
                    // day times 22 gives 2200.
                    iVSaggiuntivo = Math.Round(MassIVSaggiuntivoGG * DipendenteCorrente.Buffer[42], 0);
                    MAssIVSGG = Math.Round(MassimaleGiornaliero * DipendenteCorrente.Buffer[42], 0);
                    MSollavDecreato = Math.Round(MSingg * DipendenteCorrente.Buffer[42], 0);
                    if (cals > iVSaggiuntivo)
                        if (cals > MAssIVSGG)
                            DaVersareImpCS2 = MAssIVSGG - iVSaggiuntivo;
                        else
                            DaVersareImpCS2 = cals - iVSaggiuntivo;
                    if (cals > MAssIVSGG)
                        if (cals > MSollavDecreato)
                            DaVersareImpCS3 = MSollavDecreato - MAssIVSGG;
                        else
                            DaVersareImpCS3 = cals - MAssIVSGG;
                    // The first band is capped at the scaled ceiling before the band shares are
                    // subtracted, so cals holds only the part below the additional-contribution
                    // threshold.
                    if (cals > MSollavDecreato) cals = MSollavDecreato;
                    cals -= DaVersareImpCS2;
                    cals -= DaVersareImpCS3;


                    DaVersareLavD = Math.Round(cals * riga.ContributoDipendente1 / 100, 2);
                    DaVersareLavED = Math.Round(cals * calenp / 100, 2);
                    DaVersareLavD2 = Math.Round(DaVersareImpCS2 * riga.ContributoDipendente2 / 100, 2);
                    DaVersareLavED2 = Math.Round(DaVersareImpCS2 * riga.ContributoAzienda2 / 100, 2);
                    DaVersareLavD3 = Math.Round(DaVersareImpCS3 * riga.ContributoDipendente3 / 100, 2);
                    DaVersareLavED3 = Math.Round(DaVersareImpCS3 * riga.ContributoAzienda3 / 100, 2);
                    break;

                case "C3":
                case "R3":
                    ImponibileCS = DatoStoricoEnti("S") + DatoRapportiPrecedenti("ImponibilprineVane") + cals;
                    if (ImponibileCS > iVSaggiuntivo)
                    {
                        if (ImponibileCS > MAssIVSGG)
                            ImponibileCS2 = MAssIVSGG - iVSaggiuntivo;
                        else
                            ImponibileCS2 = ImponibileCS - iVSaggiuntivo;
                        DaVersareImpCS2 = ImponibileCS2 - DatoStoricoEnti("S", colonna: "Imponibile2") - DatoRapportiPrecedenti("ImponibileIvsAggiuntivo");
                    }
                    if (ImponibileCS > MAssIVSGG)
                    {
                        // Band 3 here has no upper cap at MSollavDecreato, unlike qualification T.
                        ImponibileCS3 = ImponibileCS - MAssIVSGG;
                        DaVersareImpCS3 = ImponibileCS3 - DatoStoricoEnti("S", colonna: "Imponibile3");
                    }
                    cals -= DaVersareImpCS2;
                    cals -= DaVersareImpCS3;
                    if (cals < 0) cals = default;
                    if (DaVersareImpCS2 < 0) DaVersareImpCS2 = default;
                    if (DaVersareImpCS3 < 0) DaVersareImpCS3 = default;

                    DaVersareLavD = Math.Round(cals * riga.ContributoDipendente1 / 100, 2);
                    DaVersareLavED = Math.Round(cals * calenp / 100, 2);
                    DaVersareLavD2 = Math.Round(DaVersareImpCS2 * riga.ContributoDipendente2 / 100, 2);
                    DaVersareLavED2 = Math.Round(DaVersareImpCS2 * riga.ContributoAzienda2 / 100, 2);
                    DaVersareLavD3 = Math.Round(DaVersareImpCS3 * riga.ContributoDipendente3 / 100, 2);
                    DaVersareLavED3 = Math.Round(DaVersareImpCS3 * riga.ContributoAzienda3 / 100, 2);
                    break;

                case "Y3":
                case "X3":
                    decimal baseantgen = default;
                    // The base is divided by Buffer[42] only when it is non-zero; with zero the
                    // base stays 0 and falls into the first bracket, so Massimale1 is used.
                    if (DipendenteCorrente.Buffer[42] != 0) baseantgen = Math.Round(appoggio.imponibilisociali[1, 3] / DipendenteCorrente.Buffer[42], 2);
                    // Brackets are checked in ascending order with inclusive upper bounds; a base
                    // above Scaglione7 always takes Massimale8.
                    if (baseantgen <= rit.Scaglione1) MSollavDecreato = rit.Massimale1;
                    else if (baseantgen <= rit.Scaglione2) MSollavDecreato = rit.Massimale2;
                    else if (baseantgen <= rit.Scaglione3) MSollavDecreato = rit.Massimale3;
                    else if (baseantgen <= rit.Scaglione4) MSollavDecreato = rit.Massimale4;
                    else if (baseantgen <= rit.Scaglione5) MSollavDecreato = rit.Massimale5;
                    else if (baseantgen <= rit.Scaglione6) MSollavDecreato = rit.Massimale6;
                    else if (baseantgen <= rit.Scaglione7) MSollavDecreato = rit.Massimale7;
                    else MSollavDecreato = rit.Massimale8;
                    iVSaggiuntivo = Math.Round(MassIVSaggiuntivoGG * DipendenteCorrente.Buffer[42], 0);
                    MAssIVSGG = Math.Round(MSollavDecreato * DipendenteCorrente.Buffer[42], 0);
                    MSollavDecreato = Math.Round(MSingg * DipendenteCorrente.Buffer[42], 0);
                    if (cals > iVSaggiuntivo)
                        if (cals > MAssIVSGG)
                            DaVersareImpCS2 = MAssIVSGG - iVSaggiuntivo;
                        else
                            DaVersareImpCS2 = cals - iVSaggiuntivo;
                    if (cals > MAssIVSGG)
                        if (cals > MSollavDecreato)
                            DaVersareImpCS3 = MSollavDecreato - MAssIVSGG;
                        else
                            DaVersareImpCS3 = cals - MAssIVSGG;
                    if (cals > MSollavDecreato) cals = MSollavDecreato;
                    cals -= DaVersareImpCS2;
                    cals -= DaVersareImpCS3;


                    DaVersareLavD = Math.Round(cals * riga.ContributoDipendente1 / 100, 2);
                    DaVersareLavED = Math.Round(cals * calenp / 100, 2);
                    DaVersareLavD2 = Math.Round(DaVersareImpCS2 * riga.ContributoDipendente2 / 100, 2);
                    DaVersareLavED2 = Math.Round(DaVersareImpCS2 * riga.ContributoAzienda2 / 100, 2);
                    DaVersareLavD3 = Math.Round(DaVersareImpCS3 * riga.ContributoDipendente3 / 100, 2);
                    DaVersareLavED3 = Math.Round(DaVersareImpCS3 * riga.ContributoAzienda3 / 100, 2);

                    break;
            }
            // When all employee contributions are zero, the working totals in appoggio are left
            // unchanged.
            if (DaVersareLavD + DaVersareLavD2 + DaVersareLavD3 != 0)
            {
                decimal marche = default;
                // The extra amount is 10% of the band-1 base, calculated after the bands were
                // split. It is added to the employer's band-1 contribution at the end.
                if (DipendenteCorrente.Qualifica.swVersamentoMarche == true) marche = Math.Round(cals * 10 / 100, 2);

                cedent.Imponibile = cals + DaVersareImpCS2 + DaVersareImpCS3;
                cedent.Imponibile1 = cals;
                // NumeroImponibile1 records the highest band in use: 3 for band 1 only, 4 when
                // band 2 is present, and 5 when band 3 is present.
                cedent.NumeroImponibile1 = 3;
                cedent.ContributoDipendente1 = DaVersareLavD;
                cedent.ContributoAzienda1 = DaVersareLavED;
                if (DaVersareImpCS2 != 0)
                {
                    cedent.Imponibile2 = DaVersareImpCS2;
                    cedent.ContributoDipendente2 = DaVersareLavD2;
                    cedent.ContributoAzienda2 = DaVersareLavED2;
                    cedent.NumeroImponibile1 = 4;
                }
                if (DaVersareImpCS3 != 0)
                {
                    cedent.Imponibile3 = DaVersareImpCS3;
                    cedent.ContributoDipendente3 = DaVersareLavD3;
                    cedent.ContributoAzienda3 = DaVersareLavED3;
                    cedent.NumeroImponibile1 = 5;
                }
                // The shared arrays are overwritten with the split bases: column 3 holds band 1,
                // and columns 4 and 5 hold bands 2 and 3.
                appoggio.imponibilisociali[1, 3] = cals;
                appoggio.ritenutprinevani[1, 3] = DaVersareLavD;
                appoggio.imponibilisociali[1, 4] = DaVersareImpCS2;
                appoggio.ritenutprinevani[1, 4] = DaVersareLavD2;
                appoggio.imponibilisociali[1, 5] = DaVersareImpCS3;
                appoggio.ritenutprinevani[1, 5] = DaVersareLavD3;
                cedent.ContributoAzienda1 = cedent.ContributoAzienda1 + marche;
            }

        }


        #endregion
    }
}
