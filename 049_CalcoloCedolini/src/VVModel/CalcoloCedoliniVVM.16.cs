using CalcoloCedolini.Model;
using Libreria;
using LibreriaPaghe;
using System;
using System.Linq;
using System.ComponentModel;
using LibreriaPaghe.Model;
using Prinevan.Controlli.VVModel;
using CalcoloCedolini.View;
using Microsoft.Win32;
using Class;
using Controlli;
using LibreriaStampe.ModelloF24;
using System.Windows;
using LibreriaPaghe.VVModel;
using LibreriaStampe.ModelloLavoro;
using NumericUpDownLib;
using CalcoloCedolini.Pagine.Dependente;
using Presenze.VVModel;
using Presenze;
using LibreriaStampe.ModelloINPS;
using System.Windows.Interop;
using Anagrafiche.Classi.Model;
using System.Windows.Controls;
using StampaAnagrafica.View;
using IWshRuntimeLibrary;


namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region Metodi
        /// <summary>
        /// Returns false for the four listed contract codes and true for every other value,
        /// including null or a value that is not a string.
        /// </summary>
        private bool ControlloTipologiaTD(object tipologiaUnilav)
        {
            bool posizione = true;
            switch (tipologiaUnilav as string)
            {
                case "A.01.00":
                case "A.03.08":
                case "A.03.09":
                case "A.03.10":
                    posizione = false;
                    break;
            }
            return posizione;
        }
        public void CalcoloCompetenzeTrattenute(bool swinclusosindacato)
        {
            // Earnings are the sum of item earnings plus the current family allowance; arrears are
            // added only when the employee's swImportiAnf flag is set.
            CedolinoCorrente.Piede.Competenze = CedolinoCorrente.Vocicorpo.Where(x => x.Competenze.HasValue).Select(x => x.Competenze).Sum();
            CedolinoCorrente.Piede.Competenze = CedolinoCorrente.Piede.Competenze.AggiungiValore(CedolinoCorrente.Piede.AnfCorrente);
            if (DipendenteCorrente.swImportiAnf)
                CedolinoCorrente.Piede.Competenze = CedolinoCorrente.Piede.Competenze.AggiungiValore(CedolinoCorrente.Piede.AnfArretrati);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Vocicorpo.Where(x => x.Trattenute.HasValue).Select(x => x.Trattenute).Sum();
            CedolinoCorrente.Piede.RitenutprineVani = new decimal();
            foreach (var ente in CedolinoCorrente.Enti)
            {
                // Employee contributions to each body, both shares, and the extra IVS deduction
                // are summed, and the total then goes into deductions.
                CedolinoCorrente.Piede.RitenutprineVani = CedolinoCorrente.Piede.RitenutprineVani.AggiungiValore(ente.ContributoDipendente1);
                CedolinoCorrente.Piede.RitenutprineVani = CedolinoCorrente.Piede.RitenutprineVani.AggiungiValore(ente.ContributoDipendente2);
            }
            CedolinoCorrente.Piede.RitenutprineVani = CedolinoCorrente.Piede.RitenutprineVani.AggiungiValore(CedolinoCorrente.Piede.RitenuteIvsAggiuntivo);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenutprineVani);
            CedolinoCorrente.Piede.Competenze = CedolinoCorrente.Piede.Competenze.AggiungiValore(CedolinoCorrente.Piede.ConguaglioCredito);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.ImpostaNetta);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteArretrati);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenutePreavviso);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteAnticipiTfr);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteAccontiTfr);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteIncentivoEsodo);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteAcconto);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenutePremi);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteMance);
            // Union dues count as a deduction only when the caller asks for them.
            if (swinclusosindacato)
                CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteSindacali);
            // Net pay is earnings less deductions plus the current rounding, e.g. 2000.00 less
            // 512.40 plus 0.40 gives 1488.00.
            CedolinoCorrente.Piede.Netto = CedolinoCorrente.Piede.Competenze.SottraiValore(CedolinoCorrente.Piede.Trattenute);
            CedolinoCorrente.Piede.Netto = CedolinoCorrente.Piede.Netto.AggiungiValore(CedolinoCorrente.Piede.ArrotondamentoAttuale);
        }
        private void CalcoloVoci(AppoggioImponibili appoggio)
        {
            int fisso = 1;
            foreach (var voce in CedolinoCorrente.Vocicorpo)
            {
                var vocepaga = voce.Voce;
                if (vocepaga is not null)
                {
                    decimal esenzione = 0;
                    if (vocepaga.TipoImponibilprineVane is not null && vocepaga.TipoImponibilprineVane != 0 && vocepaga.PercentualeImponibilprineVane is not null && vocepaga.PercentualeImponibilprineVane != 0)
                    {
                        if (vocepaga.TipoCompetenza == "C")
                            appoggio.competenzelorde += voce.Prodotto.Value;
                        if (vocepaga.TipoCompetenza == "T")
                            appoggio.competenzelorde -= voce.Prodotto.Value;
                        if (vocepaga.swCompensoSportivo == true && (DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D1" || DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D3"))
                        {
                            appoggio.ammontarecompensisportivi += voce.Prodotto.Value;
                            var imp = DatoStorico(StoricoCedoliniFiscale, "CompensoSportivo") + DatoRapportiPrecedenti("CompensoSportivo");
                            // The sports compensation allowance for social security is 5000 less
                            // what was already paid this year in earlier payslips and earlier
                            // employments, floored at zero; e.g. 3200 already paid leaves 1800
                            // exempt.
                            var impesente = 5000 - imp;
                            if (impesente < 0)
                                impesente = 0;
                            // The amount is cumulative for this payslip, so with 2500 of sports
                            // pay and 1800 exempt the contributable part is 700.
                            var impcontribuibile = appoggio.ammontarecompensisportivi - impesente;
                            if (impcontribuibile < 0)
                                impcontribuibile = 0;
                            var impfascia = impcontribuibile;
                            // Up to and including 2027 only half of the contributable amount goes
                            // into the first band, so 700 becomes 350 before rounding to whole
                            // units.
                            if (AnnoCorrente <= 2027)
                                impfascia = impfascia / 2;
                            impcontribuibile = FunzioniNumeriche.Arrotonda(impcontribuibile, 0);
                            impfascia = FunzioniNumeriche.Arrotonda(impfascia, 0);
                            appoggio.imponibilisociali[1, 1] = impfascia;
                            // Only D1 relationships also get the full contributable amount in row
                            // 3; D3 fills the first band alone.
                            if (DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D1")
                                appoggio.imponibilisociali[3, 1] = impcontribuibile;
                        }
                        else
                        {
                            var imp = voce.Prodotto.Value;
                            // The social taxable share is the item amount times bridator percentage,
                            // rounded to cents: 250.00 at 50% gives 125.00.
                            imp = decimal.Round((imp * vocepaga.PercentualeImponibilprineVane.Value) / 100, 2);
                            if (vocepaga.EsenzioneGiornaliera is not null && vocepaga.EsenzioneGiornaliera != 0 && voce.Moltiplicatore is not null)
                            {
                                if (vocepaga.Tipo == "G")
                                {
                                    // Daily exemption is the per-day amount times the number of
                                    // days in the multiplier, e.g. 5.29 over 10 days gives 52.90.
                                    esenzione = decimal.Round(vocepaga.EsenzioneGiornaliera.Value * voce.Moltiplicatore.Value, 2);
                                }
                                if (vocepaga.Tipo == "H")
                                {
                                    // Hourly items turn hours into days using 8 hours per day, or
                                    // weekly hours divided by 6 on a six-day schedule, so 36
                                    // weekly hours gives 6 hours per day.
                                    decimal moltiplica = 8;
                                    if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "6")
                                        moltiplica = DipendenteCorrente.OreSettimanaliEffettive / 6;
                                    esenzione = decimal.Round(vocepaga.EsenzioneGiornaliera.Value * (voce.Moltiplicatore.Value / moltiplica), 2);
                                }
                                // The exemption is capped at the taxable share so the result never
                                // goes below zero.
                                if (esenzione > imp)
                                    esenzione = imp;
                            }
                            imp -= esenzione;
                            // Type 3 ignores the percentage result and taxes only what the base
                            // exceeds the limit by, times the multiplier: a base of 60 against a
                            // limit of 46.48 over 5 days gives 67.60. A null limit is set to 0 and
                            // a null multiplier to 1 on the item itself.
                            if (vocepaga.TipoImponibilprineVane == 3)
                            {
                                if (vocepaga.LimiteDiaria is null)
                                    vocepaga.LimiteDiaria = 0;
                                if (voce.Moltiplicatore is null)
                                    voce.Moltiplicatore = fisso;
                                if (voce.DatoBase.Value > vocepaga.LimiteDiaria.Value)
                                    imp = (voce.DatoBase - vocepaga.LimiteDiaria).Value * voce.Moltiplicatore.Value;
                                else
                                    imp = 0;
                            }
                            // Type 4 is rewritten to 1 on the pay item object, so it is
                            // permanently treated as type 1 from this point on.
                            if (vocepaga.TipoImponibilprineVane == 4)
                                vocepaga.TipoImponibilprineVane = 1;
                            for (int i = 1; i <= 6; i++)
                            {
                                // The inner loop reads the boolean properties swImponibile1 to
                                // swImponibile6 by name through reflection, so renaming any of
                                // them makes GetProperty return null and throws here; a null flag
                                // counts as not set.
                                var valorefascia = (bool?)vocepaga.GetType().GetProperty("swImponibile" + i.ToString("0")).GetValue(vocepaga, null);
                                if (valorefascia == true)
                                {
                                    appoggio.imponibilisociali[vocepaga.TipoImponibilprineVane.Value, i] += imp;
                                    // Type 7 amounts are counted in their own row and also added
                                    // to row 1.
                                    if (vocepaga.TipoImponibilprineVane == 7)
                                    {
                                        appoggio.imponibilisociali[1, i] += imp;
                                    }
                                }
                            }
                        }
                    }
                    if (vocepaga.TipoImponibileFiscale is not null && vocepaga.TipoImponibileFiscale != 0 && vocepaga.PercentualeImponibileFiscale is not null && vocepaga.PercentualeImponibileFiscale != 0)
                    {
                        if (vocepaga.swCompensoSportivo == true && (DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D1" || DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D3"))
                        {
                            var importoesentasport = DatoStorico(StoricoCedolini, "CompensoSportivo") + DatoRapportiPrecedenti("CompensoSportivo");
                            // The fiscal allowance works like the social one but with a 15000
                            // ceiling and the ordinary payslip history instead of the fiscal one,
                            // e.g. 9000 already paid leaves 6000 exempt.
                            var importoesentefiscale = 15000 - importoesentasport;
                            if (importoesentefiscale < 0)
                                importoesentefiscale = 0;
                            var impfiscalesport = appoggio.ammontarecompensisportivi - importoesentefiscale;
                            if (impfiscalesport < 0)
                                impfiscalesport = 0;
                            impfiscalesport = FunzioniNumeriche.Arrotonda(impfiscalesport, 0);
                            appoggio.imponibilifiscali[1] = impfiscalesport;
                        }
                        else
                        {
                            var imp = voce.Prodotto.HasValue ? decimal.Round((voce.Prodotto.Value * (decimal)vocepaga.PercentualeImponibileFiscale.Value) / 100, 2) : 0;
                            // The same exemption worked out in the social block is subtracted
                            // again here; it stays 0 when the item has no social taxable type.
                            imp -= esenzione;
                            // When the exclusion flag is set, only negative amounts are still
                            // added to the bonus total, so they can only reduce it.
                            if (vocepaga.swDetassazionePremi == true && (appoggio.swesclusionedetassazionepremi == false || (appoggio.swesclusionedetassazionepremi == true && imp < 0)))
                                appoggio.ammontarepremi += imp;
                            if (vocepaga.swDetassazioneMance == true)
                                appoggio.ammontaremance += imp;
                            if (vocepaga.TipoImponibileFiscale == 3)
                            {
                                // This branch reads LimiteDiaria and Moltiplicatore without a null
                                // check, so it depends on the social type 3 branch having already
                                // filled them in.
                                if (voce.DatoBase.Value > vocepaga.LimiteDiaria.Value)
                                    imp = (voce.DatoBase - vocepaga.LimiteDiaria).Value * voce.Moltiplicatore.Value;
                                else
                                    imp = 0;
                            }
                            appoggio.imponibilifiscali[vocepaga.TipoImponibileFiscale.Value] += imp;
                        }
                    }
                    // Type 8 items with no fiscal percentage skip the block above and are added in
                    // full to slot 11.
                    if (vocepaga.TipoImponibileFiscale == 8 && FunzioniNumeriche.IsNullOrZero(vocepaga.PercentualeImponibileFiscale))
                        appoggio.imponibilifiscali[11] += voce.Prodotto.Value;
                    if (!string.IsNullOrEmpty(vocepaga.TipoAnzianita))
                    {
                        decimal? importo = voce.Prodotto;
                        if (!FunzioniNumeriche.IsNullOrZero(vocepaga.PercentualeAccantonamento) && !FunzioniNumeriche.IsNullOrZero(importo))
                            importo = FunzioniNumeriche.Arrotonda(importo.Value * vocepaga.PercentualeAccantonamento.Value / 100, 2);
                        // For payroll type P, when the accrual percentage equals 1 the accrual is
                        // the amount times 13.5 and replaces the percentage result.
                        if (AttivitaCorrente.TipoPaghe == "P" && vocepaga.PercentualeAccantonamento == fisso)
                            importo = FunzioniNumeriche.Arrotonda(voce.Prodotto.Value * 13.5m, 2);
                        switch (vocepaga.TipoAnzianita)
                        {
                            case "A":
                                CedolinoCorrente.Piede.ImponibileTfr = CedolinoCorrente.Piede.ImponibileTfr.AggiungiValore(importo);
                                break;
                            case "S":
                                CedolinoCorrente.Piede.ImponibileTfr = CedolinoCorrente.Piede.ImponibileTfr.SottraiValore(importo);
                                // F adds to the severance base like A, and also keeps bridator own
                                // total of forced accruals.
                                break;
                            case "F":
                                CedolinoCorrente.Piede.ImponibileTfr = CedolinoCorrente.Piede.ImponibileTfr.AggiungiValore(importo);
                                appoggio.accantonamentoforzato += importo.Value;
                                break;
                        }
                    }
                    switch (vocepaga.CodiceDm)
                    {
                        case "F110":
                            CedolinoCorrente.Piede.AnfRecupero = CedolinoCorrente.Piede.AnfRecupero.AggiungiValore(voce.Prodotto);
                            break;
                        case "L036":
                        case "L038":
                        case "L040":
                        case "F230":
                            CedolinoCorrente.Piede.AnfArretrati = CedolinoCorrente.Piede.AnfArretrati.AggiungiValore(voce.Prodotto);
                            break;
                        case "RF01":
                            CedolinoCorrente.Piede.RecuperoTesoreria = CedolinoCorrente.Piede.RecuperoTesoreria.AggiungiValore(voce.Prodotto);
                            break;
                        case "CF02":
                            CedolinoCorrente.Piede.ArretratiTesoreria = CedolinoCorrente.Piede.ArretratiTesoreria.AggiungiValore(voce.Prodotto);
                            break;
                        case "23":
                        case "T300":
                        // The code with a leading space is matched as well as "23", because
                        // CodiceDm is compared exactly.
                        case " 23":
                            CedolinoCorrente.Piede.TrattenutaPensionati = CedolinoCorrente.Piede.TrattenutaPensionati.AggiungiValore(voce.Prodotto);
                            break;
                        case "L042":
                            CedolinoCorrente.Piede.RecuperoTfrSolidarieta = CedolinoCorrente.Piede.RecuperoTfrSolidarieta.AggiungiValore(voce.Prodotto);
                            break;
                    }
                    if (vocepaga.swImponibileMalattia == true)
                    {
                        if (vocepaga.TipoCompetenza == "C")
                            CedolinoCorrente.Piede.ImponibileMalattia = CedolinoCorrente.Piede.ImponibileMalattia.AggiungiValore(voce.Prodotto);
                        if (vocepaga.TipoCompetenza == "T")
                            CedolinoCorrente.Piede.ImponibileMalattia = CedolinoCorrente.Piede.ImponibileMalattia.SottraiValore(voce.Prodotto);
                    }
                    if (vocepaga.TipoVoceAutomatica == "S" && vocepaga.Codice == 811)
                        CedolinoCorrente.Piede.TrattenutaAssegnoMantenimento = CedolinoCorrente.Piede.TrattenutaAssegnoMantenimento.AggiungiValore(voce.Prodotto);
                    if (vocepaga.TipoVoceAutomatica == "S" && vocepaga.Codice == 813)
                        CedolinoCorrente.Piede.AssegnoMantenimento = CedolinoCorrente.Piede.AssegnoMantenimento.AggiungiValore(voce.Prodotto);
                    if ((vocepaga.TipoMoltiplicatore == 7 || vocepaga.TipoMoltiplicatore == 8) || vocepaga.swEsclusioneEsoneroL2342021 == true)
                    {
                        if (vocepaga.TipoCompetenza == "T")
                            CedolinoCorrente.Piede.ValoreTredicesimaMese -= voce.Prodotto.ToDecimal();
                        else
                            CedolinoCorrente.Piede.ValoreTredicesimaMese += voce.Prodotto.ToDecimal();
                    }
                    if (vocepaga.swFringeBenefits == true && (vocepaga.PercentualeImponibilprineVane < 0 || (vocepaga.PercentualeImponibilprineVane > 0 && voce.Prodotto < 0)))
                        CedolinoCorrente.Piede.RecuperoFringeBenefits += Math.Abs(voce.Prodotto.ToDecimal());
                }
            }
        }
        private void CalcoloContributi(AppoggioImponibili appoggio)
        {
            // Other bodies are calculated first, so that the deductions they put into
            // ritenutprinevani are included before the fiscal base is reduced below.
            CalcoloAltriEnti(appoggio);
            if (AttivitaCorrente.TipoPaghe == "P")
                CalcoloContributiCollaboratori(appoggio);
            else if (AttivitaCorrente.TipoPaghe == "D")
                CalcoloContributiDomestici(appoggio);
            else
                CalcoloContributiNormali(appoggio);
            if (AttivitaCorrente.TipoPaghe == "D" || AttivitaCorrente.TipoPaghe == "F")
                return;
            if (DipendenteCorrente.Qualifica.Codice.StartsWith("AC"))
                return;
            // Employee contributions are taken off the fiscal bases only when there is no sports
            // compensation, since sports pay sets those bases directly.
            if (appoggio.ammontarecompensisportivi == 0)
            {
                for (int c = 1; c <= 6; c++)
                {
                    for (int x = 1; x <= 6; x++)
                    {
                        // For type P each row is always reduced and may go negative; for other
                        // types a row is reduced only while it is still positive, so one extra
                        // deduction can still take it below zero.
                        if (AttivitaCorrente.TipoPaghe == "P")
                            appoggio.imponibilifiscali[c] -= appoggio.ritenutprinevani[c, x];
                        else if (appoggio.imponibilifiscali[c] > 0)
                            appoggio.imponibilifiscali[c] -= appoggio.ritenutprinevani[c, x];
                        // Rows 5 and 6 also add up into the arrears and notice contribution
                        // totals.
                        if (c == 5)
                            CedolinoCorrente.Piede.ContributiArretrati = CedolinoCorrente.Piede.ContributiArretrati.AggiungiValore(appoggio.ritenutprinevani[c, x]);
                        if (c == 6)
                            CedolinoCorrente.Piede.ContributiPreavviso = CedolinoCorrente.Piede.ContributiPreavviso.AggiungiValore(appoggio.ritenutprinevani[c, x]);
                    }
                }
                if (CedolinoCorrente.Piede.RitenuteIvsAggiuntivo.HasValue)
                    appoggio.imponibilifiscali[1] -= CedolinoCorrente.Piede.RitenuteIvsAggiuntivo.Value;
            }
        }
        private void CalcoloAltriEnti(AppoggioImponibili appoggio)
        {
            if (CedolinoCorrente.swEsclusioneRitenuteEnti == true)
                return;
            // A deduction body listed both under the qualification and in the employee's own list
            // is calculated twice.
            foreach (var qualente in DipendenteCorrente.Qualifica.Enti)
            {
                Ritenuteenti ritenuta = ListaRitenuteEnti.FirstOrDefault(x => x.Id == qualente.IdRitenuta);
                if (ritenuta is not null)
                    CalcoloRitenutaEnte(appoggio, ritenuta);
            }
            if (AttivitaCorrente.EnteBilaterale is not null && AttivitaCorrente.EnteBilaterale.Codice == "EBILAVFSBA")
            {
                var entefsba = ListaRitenuteEnti.FirstOrDefault(x => x.Codice == "FSBA");
                if (entefsba is not null)
                {
                    // The FSBA body is added to the employee's list at most once, so repeating the
                    // calculation does not charge it twice.
                    if (DipendenteCorrente.ListaEnti.FirstOrDefault(x => x.IdRitenuta == entefsba.Id) is null)
                    {
                        DipendenteCorrente.ListaEnti.Add(new() { IdRitenuta = entefsba.Id });
                    }
                }
            }
            foreach (var rappente in DipendenteCorrente.ListaEnti)
            {
                Ritenuteenti ritenuta = ListaRitenuteEnti.FirstOrDefault(x => x.Id == rappente.IdRitenuta);
                if (ritenuta is not null)
                    CalcoloRitenutaEnte(appoggio, ritenuta);
            }
            if (DipendenteCorrente.swDipendenteENPALS == true)
                CalcoloRitenutaEnpals(appoggio);
        }
        #endregion
    }
}
