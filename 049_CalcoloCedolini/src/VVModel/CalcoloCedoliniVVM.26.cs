using CalcoloCedolini.Model;
using CalcoloCedolini.VModel;
using CalcoloCedolini.View.ImportazioneVoci;
using Libreria;
using LibreriaPaghe;
using System;
using System.ComponentModel;
using System.Diagnostics.CodeAnalysis;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Main;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region COMPLETAMENTO CEDOLINO

        private void CalcoloTfr()
        {
            var ProporzioneTempoPieno = 100;
            decimal SaldoNettoTfrAzienda = default;
            decimal ContributoFondo = default;
            var MesiAnzianita2000TempoPieno = 0;
            var MesiAnzianita2000TempoParziale = 0;
            decimal WorkMesiAnzianita2000TempoParziale = default;
            var PercentualeTempoParziale2000 = 0;
            var MesiAnzianita2001TempoPieno = 0;
            var MesiAnzianita2001TempoParziale = 0;
            decimal WorkMesiAnzianita2001TempoParziale = default;
            var PercentualeTempoParziale2001 = 0;
            var MeseRivalutazione = 0;
            decimal MesiUtili2000 = default;
            decimal MesiUtili2001 = default;
            decimal Accantonamento2000 = default;
            decimal AccantonamentoAnnoPrecedente = default;
            decimal AnticipiAnnoPrecedente = default;
            decimal AnticipiAnnoCorrente = default;
            decimal FondiAnnoPrecedente = default;
            decimal FondiAnnoCorrente = default;
            decimal RivalutazioneAnnoLorda = default;
            decimal ImpostaSostitutiva = default;
            decimal RivalutazioneAnnoNetta = default;
            decimal RivalutazioneTotaleNetta = default;
            decimal RivalutazioneTesoreria = default;
            decimal ImpostaSostitutivaTesoreria = default;
            decimal AccantonamentoAnnoCorrente = default;
            decimal WorkAccantonamentoAnnoAzienda = default;
            decimal Abbattimento = default;
            decimal ImponibileTotale = default;
            decimal Imponibile2000 = default;
            decimal Imponibile2001 = default;
            decimal RedditoRiferimento = default;
            decimal CoefficienteMese = 12;
            decimal WorkContributoIvsFondo = default;
            decimal DetrazioneStagionali = default;
            decimal DetrazioneTfr = default;
            decimal RitenuteAnticipiPrecedentiNetto = default;
            decimal RitenuteAnticipiAnnoNetto = default;
            decimal ImpostaTfr;

            // The post-2000 accrual for the summary is prior company and fund accruals plus
            // advances, minus the pre-2001 accruals and the revaluations already taxed. The
            // current-year amounts are added later, net of pension contribution.
            var WorkMaturatoConContributi = (DipendenteCorrente.Datiannuali.AccantonamentoAzienda ?? 0) + (DipendenteCorrente.Datiannuali.AccantonamentoFondi ?? 0);
            WorkMaturatoConContributi += DipendenteCorrente.Datiannuali.AnticipiTfr ?? 0;
            WorkMaturatoConContributi += DipendenteCorrente.Datiannuali.AccontiTfr ?? 0;
            WorkMaturatoConContributi -= DipendenteCorrente.RapportoLavoro.AccantonamentoAzienda2000 ?? 0;
            WorkMaturatoConContributi -= DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000 ?? 0;
            WorkMaturatoConContributi -= DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate ?? 0;

            var WorkContributoIvsTfrAzienda = default(decimal);

            if (DipendenteCorrente.RapportoLavoro.AccantonamentoAzienda2000 != null)
                Accantonamento2000 += (decimal) DipendenteCorrente.RapportoLavoro.AccantonamentoAzienda2000;
            if (DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000 != null)
                Accantonamento2000 += (decimal) DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000;
            if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno != null)
            {
                MesiUtili2000 += (decimal)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno;
                MesiAnzianita2000TempoPieno += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno;
            }
            // Part-time months count in full toward total seniority. Their useful (weighted)
            // months are added separately below.
            if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale != null)
            {
                MesiAnzianita2000TempoPieno += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale;
                MesiAnzianita2000TempoParziale += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale;
            }
            if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili != null)
            {
                MesiUtili2000 += (decimal) DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili;
                WorkMesiAnzianita2000TempoParziale += (decimal) DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili;
            }
            if (DipendenteCorrente.Datiannuali.AccantonamentoAzienda != null)
                AccantonamentoAnnoPrecedente += (decimal) DipendenteCorrente.Datiannuali.AccantonamentoAzienda;
            if (DipendenteCorrente.Datiannuali.AnticipiTfr != null)
                AnticipiAnnoPrecedente += (decimal) DipendenteCorrente.Datiannuali.AnticipiTfr;
            if (DipendenteCorrente.Datiannuali.AccontiTfr != null)
                AnticipiAnnoPrecedente += (decimal) DipendenteCorrente.Datiannuali.AccontiTfr;
            if (DipendenteCorrente.Datiannuali.AccantonamentoFondi != null)
                FondiAnnoPrecedente += (decimal) DipendenteCorrente.Datiannuali.AccantonamentoFondi;
            if (DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate != null)
                RivalutazioneTotaleNetta += (decimal) DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate;
            if (DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr != null)
                RitenuteAnticipiPrecedentiNetto += (decimal) DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr;
            if (DipendenteCorrente.Datiannuali.RitenuteAccontiTfr != null)
                RitenuteAnticipiPrecedentiNetto += (decimal) DipendenteCorrente.Datiannuali.RitenuteAccontiTfr;
            if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno != null)
            {
                MesiUtili2001 += (decimal)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno;
                MesiAnzianita2001TempoPieno += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno;
            }
            if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale != null)
            {
                MesiAnzianita2001TempoPieno += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale;
                MesiAnzianita2001TempoParziale += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale;
            }
            if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParzialeUtili != null)
            {
                MesiUtili2001 += (decimal) DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParzialeUtili;
                WorkMesiAnzianita2001TempoParziale += (decimal) DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParzialeUtili;
            }
            // 19/01/2011 separazione accantonamenti Inps e Fondi
            if (CedolinoCorrente.Piede.AccantonamentoTfrAzienda != null)
                WorkAccantonamentoAnnoAzienda += (decimal) CedolinoCorrente.Piede.AccantonamentoTfrAzienda;
            if (CedolinoCorrente.Piede.AnticipiTfr != null)
                AnticipiAnnoCorrente += (decimal) CedolinoCorrente.Piede.AnticipiTfr;
            if (CedolinoCorrente.Piede.AccontiTfr != null)
                AnticipiAnnoCorrente += (decimal) CedolinoCorrente.Piede.AccontiTfr;
            if (CedolinoCorrente.Piede.AccantonamentoTfrFondo != null)
                FondiAnnoCorrente += (decimal) CedolinoCorrente.Piede.AccantonamentoTfrFondo;
            if (CedolinoCorrente.Piede.ContributoIvsTfrAzienda != null)
                WorkContributoIvsTfrAzienda += (decimal) CedolinoCorrente.Piede.ContributoIvsTfrAzienda;
            if (CedolinoCorrente.Piede.ContributoIvsTfrFondo != null)
                WorkContributoIvsTfrAzienda += (decimal) CedolinoCorrente.Piede.ContributoIvsTfrFondo;
            if (CedolinoCorrente.Piede.ContributoIvsTfrFondo != null)
                WorkContributoIvsFondo -= (decimal) CedolinoCorrente.Piede.ContributoIvsTfrFondo;
            // A month counts toward seniority only when bridator coefficient is non-zero. The
            // coefficient adds useful months, and a percentage other than 100 also counts it as
            // part-time.
            if (CedolinoCorrente.CoefficienteMeseAnzianita != null && CedolinoCorrente.CoefficienteMeseAnzianita != 0)
            {
                MesiUtili2001 += (decimal)CedolinoCorrente.CoefficienteMeseAnzianita;
                MesiAnzianita2001TempoPieno++;
                if (CedolinoCorrente.PercentualePartTime != ProporzioneTempoPieno)
                {
                    WorkMesiAnzianita2001TempoParziale += (decimal)CedolinoCorrente.CoefficienteMeseAnzianita;
                    MesiAnzianita2001TempoParziale++;
                }
            }

            // Yearly totals are this payslip's amounts plus the same fields taken from the earlier
            // payslips of the year.
            WorkAccantonamentoAnnoAzienda += DatoStorico(StoricoCedolini, "AccantonamentoTfrAzienda");
            AnticipiAnnoCorrente += DatoStorico(StoricoCedolini, "AnticipiTfr");
            AnticipiAnnoCorrente += DatoStorico(StoricoCedolini, "AccontiTfr");
            FondiAnnoCorrente += DatoStorico(StoricoCedolini, "AccantonamentoTfrFondo");

            WorkContributoIvsFondo += FondiAnnoCorrente - DatoStorico(StoricoCedolini, "ContributoIvsTfrFondo");

            AccantonamentoAnnoCorrente = WorkAccantonamentoAnnoAzienda + FondiAnnoCorrente;

            WorkContributoIvsTfrAzienda += DatoStorico(StoricoCedolini, "ContributoIvsTfrAzienda");
            WorkContributoIvsTfrAzienda += DatoStorico(StoricoCedolini, "ContributoIvsTfrFondo");

            RitenuteAnticipiAnnoNetto += DatoStorico(StoricoCedolini, "RitenuteAnticipiTfr");
            RitenuteAnticipiAnnoNetto += DatoStorico(StoricoCedolini, "RitenuteAccontiTfr");

            WorkMaturatoConContributi += WorkAccantonamentoAnnoAzienda + FondiAnnoCorrente - WorkContributoIvsTfrAzienda;

            // Earlier payslips of the year add their seniority months with the same rule used for
            // the current payslip.
            foreach (Cedolini item in StoricoCedolini)
            {
                if (item.CoefficienteMeseAnzianita != null && item.CoefficienteMeseAnzianita != 0)
                {
                    MesiUtili2001 += (decimal)item.CoefficienteMeseAnzianita;
                    MesiAnzianita2001TempoPieno++;
                    if (item.PercentualePartTime != ProporzioneTempoPieno)
                    {
                        WorkMesiAnzianita2001TempoParziale += (decimal)item.CoefficienteMeseAnzianita;
                        MesiAnzianita2001TempoParziale++;
                    }
                }
            }

            if (MesiAnzianita2000TempoPieno + MesiAnzianita2001TempoPieno > 12)
            {
                // Once total seniority passes one year, the factor rescales the balance to a
                // twelve-month equivalent income. For example, 48 months gives 144 / 48 = 3, so
                // the reference income is three times the balance; with 12 months or fewer the
                // factor stays 12.
                CoefficienteMese = 144m / (MesiAnzianita2000TempoPieno + MesiAnzianita2001TempoPieno);
            }

            if (MesiAnzianita2000TempoParziale != 0)
            {
                // The part-time percentage is useful months over counted months. For example, 6
                // months worth 3.0 useful months gives 50.
                PercentualeTempoParziale2000 =
                    (int)decimal.Round((WorkMesiAnzianita2000TempoParziale * 100) / MesiAnzianita2000TempoParziale, 0);
            }

            if (MesiAnzianita2001TempoParziale != 0)
            {
                PercentualeTempoParziale2001 =
                    (int)decimal.Round((WorkMesiAnzianita2001TempoParziale * 100) / MesiAnzianita2001TempoParziale, 0);
            }

            // The company balance counts prior advances as still part of the accrued TFR and takes
            // out pension contributions.
            SaldoNettoTfrAzienda = AccantonamentoAnnoPrecedente + AccantonamentoAnnoCorrente +
                                   AnticipiAnnoPrecedente +
                                   FondiAnnoPrecedente - WorkContributoIvsTfrAzienda;

            ContributoFondo = FondiAnnoPrecedente + FondiAnnoCorrente;
            
            // With no balance and no notice pay or leaving incentive, there is nothing to compute,
            // and the TFR summary is not touched.
            if (SaldoNettoTfrAzienda == 0 && CedolinoCorrente.Piede.ImponibilePreavviso == null
                                          && CedolinoCorrente.Piede.ImponibileIncentivoEsodo == null)
            {
                return;
            }
                      
            // Payout of the balance at 31/12 happens only when TFR is paid and that balance
            // exists. The revaluation depends on it too.
            if ((CedolinoCorrente.swErogazioneTfr ?? false) && AccantonamentoAnnoPrecedente != 0)
            {
                AggiungiVoceCorpoAutomatica("T", 1, AccantonamentoAnnoPrecedente, null);
                // A balance at 31/12 for someone hired this year is inconsistent, so the user is
                // warned, but the calculation goes on.
                if (DipendenteCorrente.DataAssunzione.Year == AnnoCorrente)
                {
                    MessageBox.Show("ATTENZIONE! Dipendente " + DipendenteCorrente.Anagrafica.RagionprineVane + "("
                                    + DipendenteCorrente.RapportoLavoro.ProgressivoAssunzione +
                                    ") Presenza di acc. al 31/12 per assunzione in corso d'anno!",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
                // Revaluation runs only when the termination falls in the current year.
                if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null 
                    && ((DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento).Year == AnnoCorrente)
                {
                    MeseRivalutazione = ((DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento).Month;
                    // A termination before the 15th of the month does not count that month for
                    // revaluation. For example, leaving on 10 March revalues through February
                    // (month 2), while leaving on 20 March revalues through March.
                    if (((DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento).Day < 15)
                    {
                        MeseRivalutazione -= 1;
                    }
                    if (MeseRivalutazione != 0)
                    {
                        var coeff = DatiVigenti.CoefficientiRivalutazione[MeseRivalutazione];
                        // When the coefficient for the month is not above 1, the previous month's
                        // coefficient is tried instead, but only from February on, so the index
                        // never drops below 1.
                        if (coeff <= 1 && MeseRivalutazione > 1)
                            coeff = DatiVigenti.CoefficientiRivalutazione[MeseRivalutazione - 1];
                        if (coeff > 1)
                        {
                            // From June 2021 onward the gross revaluation comes from
                            // CalcoloRivalutazione. Before that it is the company accrual at 31/12
                            // times (coeff - 1), rounded to cents. For example, 10,000.00 with
                            // coeff 1.015 gives 150.00.
                            if (AnnoCorrente > 2021 || (AnnoCorrente == 2021 && MeseCorrente >= 6))
                                RivalutazioneAnnoLorda = CalcoloRivalutazione(coeff);
                            else
                            {
                                RivalutazioneAnnoLorda = System.Math.Round(DipendenteCorrente.Datiannuali.AccantonamentoAzienda!.Value * (coeff - 1), 2);
                            }

                            AggiungiVoceCorpoAutomatica("T", 2, RivalutazioneAnnoLorda);

                            // The substitute tax rate is 17% from 2015 and 11% before. For
                            // example, a gross revaluation of 150.00 gives 25.50 of tax and 124.50
                            // net.
                            var PercentualeIS = 17m;
                            if (AnnoCorrente < 2015)
                                PercentualeIS = 11;

                            if (AttivitaCorrente.TipoPaghe != "D" || AttivitaCorrente.TipoPaghe != "F")
                            {
                                ImpostaSostitutiva = RivalutazioneAnnoLorda * PercentualeIS / 100;
                                ImpostaSostitutiva = System.Math.Round(ImpostaSostitutiva, 2);
                                RivalutazioneAnnoNetta = RivalutazioneAnnoLorda - ImpostaSostitutiva;
                                AggiungiVoceCorpoAutomatica("T", 7, ImpostaSostitutiva);
                                RivalutazioneTotaleNetta += RivalutazioneAnnoNetta;
                                // The net revaluation raises both the running total of
                                // revaluations already taxed and the company's net balance. The
                                // rate base below adds it and then subtracts the running total, so
                                // the order of these two additions matters.
                                SaldoNettoTfrAzienda += RivalutazioneAnnoNetta;
                            }

                            // DIPENDENTE CON VERSAMENTO TFR IN TESORERIA
                            if (DipendenteCorrente.Datiannuali.AccantonamentoTesoreria != null)
                            {
                                // The treasury-fund share uses the same June 2021 switch and the
                                // same substitute tax rate as the company share. Bridator net amount is
                                // only stored on the payslip footer and does not enter
                                // SaldoNettoTfrAzienda.
                                if (AnnoCorrente > 2021 || (AnnoCorrente == 2021 && MeseCorrente >= 6))
                                {
                                    RivalutazioneTesoreria = CalcoloRivalutazioneFT(coeff);
                                }
                                else
                                {
                                    RivalutazioneTesoreria = System.Math.Round(DipendenteCorrente.Datiannuali.AccantonamentoTesoreria.Value * (coeff - 1), 2);
                                }

                                ImpostaSostitutivaTesoreria = RivalutazioneTesoreria * PercentualeIS / 100;
                                ImpostaSostitutivaTesoreria = System.Math.Round(ImpostaSostitutivaTesoreria, 2);
                                RivalutazioneTesoreria -= ImpostaSostitutivaTesoreria;
                            }
                        }
                        else
                        {
                            MessageBox.Show("Manca coefficiente di rivalutazione del TFR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        }
                    }
                }
            }

            if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
            {
                if (AccantonamentoAnnoCorrente != 0)
                {
                    AggiungiVoceCorpoAutomatica("T", 3, AccantonamentoAnnoCorrente);
                }
            }

            // For payroll types D and F, only the current-year advances line is added. The
            // contribution lines, tax and summary below are skipped for them.
            if (AttivitaCorrente.TipoPaghe == "D" || AttivitaCorrente.TipoPaghe == "F")
            {
                if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
                {
                    if (AnticipiAnnoCorrente != 0)
                    {
                        AggiungiVoceCorpoAutomatica("T", 6, AnticipiAnnoCorrente);
                    }
                }
            }
            else // non devono essere calcolate siff dal consulente
            {
                if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
                {
                    if (WorkContributoIvsTfrAzienda != 0)
                    {
                        AggiungiVoceCorpoAutomatica("T", 4, WorkContributoIvsTfrAzienda);
                    }
                }

                if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
                {
                    if (WorkContributoIvsFondo != 0)
                    {
                        AggiungiVoceCorpoAutomatica("T", 8, WorkContributoIvsFondo);
                    }
                }

                ImpostaTfr = 0;
                // LAVORATORI CHE NON VERSANO IN TESORERIA
                var SaldoAliquota = AccantonamentoAnnoPrecedente + AnticipiAnnoPrecedente + FondiAnnoPrecedente +
                                    RivalutazioneAnnoNetta + AccantonamentoAnnoCorrente -
                                    WorkContributoIvsTfrAzienda - RivalutazioneTotaleNetta;

                if (SaldoAliquota != 0)
                {
                    // The reference income is the balance scaled by CoefficienteMese. For example,
                    // a balance of 6,000.00 over 48 months gives 6,000.00 * 3 = 18,000.00.
                    // Ordinary tax on this income fixes the average rate used on the taxable
                    // amounts.
                    RedditoRiferimento = System.Math.Round(SaldoAliquota * CoefficienteMese, 2);

                    // 10/01/2012 deciso di mettere tasse di una ipotetica richiesta
                    var AnnoFiscale = AnnoCorrente;
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null)
                        AnnoFiscale = ((DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento).Year;
                    ImpostaTfr = CalcoloImposte.ImpostaOrdinaria(AnnoFiscale, TipoCalcolo.TFR, RedditoRiferimento);

                    // The rate is a percentage rounded to two decimals. For example, tax of
                    // 4,140.00 on 18,000.00 gives 23.00. Here RedditoRiferimento is non-zero
                    // because SaldoAliquota is non-zero and the factor is positive.
                    CedolinoCorrente.Piede.AliquotaTfr =
                        decimal.Round(ImpostaTfr * 100 / RedditoRiferimento, 2);
                }

                CedolinoCorrente.Piede.RivalutazioneTesoreria = RivalutazioneTesoreria;
                CedolinoCorrente.Piede.ImpostaSostitutivaTesoreria = ImpostaSostitutivaTesoreria;

                // The treasury-fund base subtracts the current-year advances rather than the
                // prior-year ones.
                decimal? SaldoAliquotaTesoreria = AccantonamentoAnnoPrecedente - AnticipiAnnoCorrente +
                                                  RivalutazioneAnnoNetta + AccantonamentoAnnoCorrente -
                                                  WorkContributoIvsTfrAzienda;
                if (CedolinoCorrente.swErogazioneTfr ?? false)
                {
                    // Withholding is computed only when TFR is paid out and a rate exists.
                    // Otherwise SaldoTfr and RitenuteSaldoTfr keep their previous values.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.Piede.AliquotaTfr))
                    {
                        CalcoloTfrTesoreria("S", SaldoAliquotaTesoreria);

                        if (MesiUtili2000 != 0)
                        {
                            // The reduction on pre-2001 accruals is the yearly reduction amount
                            // pro rated by useful months and capped at the pre-2001 accrual, so
                            // Imponibile2000 is never negative. For example, a yearly amount of
                            // 309.87 over 24 months gives 619.74.
                            Abbattimento = System.Math.Round(DatiVigenti.AbbattimentoTfr * MesiUtili2000 / 12,
                                2);
                            if (Abbattimento > Accantonamento2000)
                                Abbattimento = Accantonamento2000;
                        }

                        Imponibile2000 = Accantonamento2000 - Abbattimento;

                        // The post-2000 taxable amount is everything accrued, minus revaluations
                        // already taxed with substitute tax, pension contributions, the
                        // pension-fund net share and the pre-2001 part, which is taxed separately
                        // above.
                        Imponibile2001 = AccantonamentoAnnoPrecedente + AnticipiAnnoPrecedente + RivalutazioneAnnoNetta
                                         + AccantonamentoAnnoCorrente - WorkContributoIvsTfrAzienda
                                         - RivalutazioneTotaleNetta - WorkContributoIvsFondo
                                         - Accantonamento2000;

                        // When the treasury fund pays directly, the share it recovers is taxed
                        // there and is removed from this taxable amount.
                        if ((CedolinoCorrente.swPagamentoTesoreriaInps ?? false) &&
                            !(Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.Piede.QuotaRecuperataTesoreria)))
                            Imponibile2001 -= (decimal)CedolinoCorrente.Piede.QuotaRecuperataTesoreria;

                        ImponibileTotale = Imponibile2000 + Imponibile2001;

                        var BaseImposta2000 = System.Math.Round(Imponibile2000 * (decimal)CedolinoCorrente.Piede.AliquotaTfr / 100, 2);
                        var BaseImposta2001 = System.Math.Round(Imponibile2001 * (decimal)CedolinoCorrente.Piede.AliquotaTfr / 100, 2);
                        bool Stagionalita = false;

                        // A set expected end date, other than DateTime.MinValue, marks the
                        // contract as seasonal.
                        if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null &&
                            DipendenteCorrente.RapportoLavoro.DataTerminePrevista != DateTime.MinValue)
                            Stagionalita = true;

                        // The seasonal deduction applies only to seasonal contracts with at most
                        // 24 months of post-2000 seniority. It is pro rated on useful months and
                        // capped at the post-2000 tax, so that tax never goes below zero.
                        if (Stagionalita && MesiUtili2001 != 0 && MesiAnzianita2001TempoPieno <= 24)
                            DetrazioneStagionali = System.Math.Round(DatiVigenti.DetrazioneTfrStagionali
                                                           * MesiUtili2001 / 12, 2);

                        if (DetrazioneStagionali > BaseImposta2001)
                            DetrazioneStagionali = BaseImposta2001;

                        ImpostaTfr = BaseImposta2000 + BaseImposta2001 - DetrazioneStagionali;

                        // The annual deduction is granted only once per fiscal year. If the fiscal
                        // history already holds a deduction, DetrazioneTfr stays zero on this
                        // payslip.
                        var DetrazioneAnnuale = DatoStorico(StoricoCedoliniFiscale, "DetrazioneTfr");

                        if (DetrazioneAnnuale == 0)
                            DetrazioneTfr = CalcoloImposte.DetrazioneTfr(DatiVigenti.DetrazioneTfrAnnuale, RedditoRiferimento,
                                ImpostaTfr);

                        if ( DipendenteCorrente.RapportoLavoro.swEsclusioneDetrazioneTfr??false)
                            DetrazioneTfr = 0;

                        // Withholdings already applied to advances, from previous years and from
                        // this year, are subtracted so that only the remaining tax is withheld.
                        // The result can be negative.
                        ImpostaTfr -= DetrazioneTfr;
                        ImpostaTfr -= RitenuteAnticipiPrecedentiNetto;
                        ImpostaTfr -= RitenuteAnticipiAnnoNetto;

                        CedolinoCorrente.Piede.SaldoTfr = ImponibileTotale;
                        CedolinoCorrente.Piede.RitenuteSaldoTfr = ImpostaTfr;
                        if (CedolinoCorrente.Piede.RitenuteSaldoTfr !=0)
                            AggiungiVoceCorpoAutomatica("T", 5, CedolinoCorrente.Piede.RitenuteSaldoTfr);
                    }
                }

                if (CedolinoCorrente.swErogazioneTfr ?? false)
                {
                    if (AnticipiAnnoCorrente != 0)
                    {
                        AggiungiVoceCorpoAutomatica("T", 6, AnticipiAnnoCorrente);
                    }
                }

                // The solidarity-fund recovery is what was set aside this year minus what was
                // already recovered, plus this payslip's set-aside amount and the set-aside amount
                // at 31/12.
                var RecuperoFondo = DatoStorico(StoricoCedolini,"AccantonamentoTfrSolidarieta");

                RecuperoFondo -= DatoStorico(StoricoCedolini,"RecuperoTfrSolidarieta");

                // 24/05/2010 si potrebbero mettere valori sbagliati nel codice
                if (CedolinoCorrente.Piede.AccantonamentoTfrSolidarieta != null)
                    RecuperoFondo += (decimal)CedolinoCorrente.Piede.AccantonamentoTfrSolidarieta;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta))
                {
                    // The set-aside amount at 31/12 is revalued with the same monthly coefficient
                    // only when that coefficient is above 1. MeseRivalutazione is 0 unless a
                    // revaluation month was worked out above.
                    if (DatiVigenti.CoefficientiRivalutazione[MeseRivalutazione] > 1)
                        RecuperoFondo += System.Math.Round((decimal)DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta *
                                                DatiVigenti.CoefficientiRivalutazione[MeseRivalutazione], 2);
                    else
                        RecuperoFondo += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta;
                }

                if (RecuperoFondo != 0)
                    CedolinoCorrente.Piede.RecuperoTfrSolidarieta = RecuperoFondo;
                 
                // The summary record is created on first use and then overwritten field by field
                // on each run.
                if (CedolinoCorrente.DatiTfr == null)
                    CedolinoCorrente.DatiTfr = new Cedolinitfr();

                if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
                {
                    // The paid-out TFR excludes the pension-fund shares, both prior-year and
                    // current, since those go to the fund and not to the employee.
                    CedolinoCorrente.DatiTfr.TfrErogato = SaldoNettoTfrAzienda - FondiAnnoPrecedente - WorkContributoIvsFondo;
                    CedolinoCorrente.DatiTfr.AccantonamentoAnnoPrecedente = AccantonamentoAnnoPrecedente;
                }

                if (CedolinoCorrente.Piede.ImponibilePreavviso != null)
                    CedolinoCorrente.DatiTfr.AltreIndennita = CedolinoCorrente.Piede.ImponibilePreavviso;
                if (CedolinoCorrente.Piede.ImponibileIncentivoEsodo != null)
                    CedolinoCorrente.DatiTfr.IncentivoEsodo = CedolinoCorrente.Piede.ImponibileIncentivoEsodo;

                CedolinoCorrente.DatiTfr.Maturato2001 = WorkMaturatoConContributi;
                CedolinoCorrente.DatiTfr.MesiTotali = MesiAnzianita2000TempoPieno + MesiAnzianita2001TempoPieno;
                CedolinoCorrente.DatiTfr.Mesi2000Totali = MesiAnzianita2000TempoPieno;
                CedolinoCorrente.DatiTfr.Mesi2000TempoParziale = MesiAnzianita2000TempoParziale;
                CedolinoCorrente.DatiTfr.Mesi2001TempoParziale = MesiAnzianita2001TempoParziale;
                CedolinoCorrente.DatiTfr.Percentuale2000TempoParziale = PercentualeTempoParziale2000;
                CedolinoCorrente.DatiTfr.Percentuale2001TempoParziale = PercentualeTempoParziale2001;
                CedolinoCorrente.DatiTfr.Mesi2001Totali = MesiAnzianita2001TempoPieno;
                CedolinoCorrente.DatiTfr.Accantonamento2000 = Accantonamento2000;
                CedolinoCorrente.DatiTfr.AccantonamentoAnnoPrecedente = AccantonamentoAnnoPrecedente;
                CedolinoCorrente.DatiTfr.AnticipiAnnoPrecedente = AnticipiAnnoPrecedente;
                CedolinoCorrente.DatiTfr.AnticipiAnnoCorrente = AnticipiAnnoCorrente;
                CedolinoCorrente.DatiTfr.FondiAnnoPrecedente = FondiAnnoPrecedente;
                CedolinoCorrente.DatiTfr.FondiAnnoCorrente = FondiAnnoCorrente;
                CedolinoCorrente.DatiTfr.RivalutazioneAnnoLorda = RivalutazioneAnnoLorda;
                CedolinoCorrente.DatiTfr.ImpostaSostitutiva = ImpostaSostitutiva;
                CedolinoCorrente.DatiTfr.RivalutazioneAnnoNetta = RivalutazioneAnnoNetta;
                CedolinoCorrente.DatiTfr.RivalutazioneTotaleNetta = RivalutazioneTotaleNetta;
                CedolinoCorrente.DatiTfr.AccantonamentoAnnoCorrente = AccantonamentoAnnoCorrente;
                CedolinoCorrente.DatiTfr.AccantonamentoAnnoAzienda = WorkAccantonamentoAnnoAzienda;
                CedolinoCorrente.DatiTfr.Abbattimento = Abbattimento;
                CedolinoCorrente.DatiTfr.ImponibileTotale = ImponibileTotale;
                CedolinoCorrente.DatiTfr.Imponibile2000 = Imponibile2000;
                CedolinoCorrente.DatiTfr.Imponibile2001 = Imponibile2001;
                CedolinoCorrente.DatiTfr.RedditoRiferimento = RedditoRiferimento;
                CedolinoCorrente.DatiTfr.ContributoIvsFondo = WorkContributoIvsTfrAzienda;
                CedolinoCorrente.DatiTfr.AccantonamentoNettoFondo = WorkContributoIvsFondo;
                CedolinoCorrente.DatiTfr.DetrazioneStagionali = DetrazioneStagionali;
                CedolinoCorrente.DatiTfr.Detrazione = DetrazioneTfr;
                CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente = RitenuteAnticipiPrecedentiNetto;
                CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoCorrente = RitenuteAnticipiAnnoNetto;

                // Instalment shares are built only when at least one instalment plan has a
                // non-zero TFR percentage. CaricaProspettoTFR must run first, because each share
                // is a percentage of bridator net TFR.
                if (DipendenteCorrente.ListaRatei.FirstOrDefault(x=>x.PercentualeTFR != null && x.PercentualeTFR!=0) != null)
                {
                    CaricaProspettoTFR();
                    var TfrNettoAzienda = ProspettoTFRCorrente.TfrNetto.ToDecimal();
                    foreach (var ratei in DipendenteCorrente.ListaRatei.Where(x => x.PercentualeTFR != null && x.PercentualeTFR != 0))
                    {
                        // The instalment row with Id 0 is the one not yet saved for this payslip.
                        // It is created once and then accumulated, so repeated runs add to the
                        // same row.
                        var cedoliniRatei = ratei.Rate.FirstOrDefault(x => x.Id == 0);
                        if (cedoliniRatei == null)
                        {
                            cedoliniRatei = new Cedoliniratei();
                            cedoliniRatei.IdRapportiLavoroRatei = ratei.Id;
                            cedoliniRatei.ImportoRata = 0;
                            ratei.Rate.Add(cedoliniRatei);
                        }

                        // Each share is the net company TFR times the plan percentage, rounded to
                        // cents. For example, 5,000.00 at 30% gives 1,500.00.
                        var percentualeRata = TfrNettoAzienda * (decimal) ratei.PercentualeTFR! / 100;
                        percentualeRata = percentualeRata.Arrotonda(2);
                        cedoliniRatei.ImportoRata += percentualeRata;

                        // If the payslip already has a line for this instalment plan, the share is
                        // added to bridator base and bridator product instead of creating a duplicate line.
                        var vocecorpoRateo = CedolinoCorrente.Vocicorpo.FirstOrDefault(x =>
                            x.IdRateo == ratei.Id);
                        if (vocecorpoRateo != null)
                        {
                            vocecorpoRateo.DatoBase += percentualeRata;
                            vocecorpoRateo.Prodotto += percentualeRata;
                        }
                        else
                        {
                            AggiungiVoceCorpoAutomaticaRateo("S", 787, percentualeRata, 0, ratei.Id);
                        }
                    }
                }
            }
        }


        #endregion
    }
}
