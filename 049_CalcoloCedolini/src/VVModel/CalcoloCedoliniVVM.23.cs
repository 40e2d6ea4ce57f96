using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using StampaMalattie;
using StampaMalattieEdili;
using System;
using System.Linq;
using System.Windows;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : System.ComponentModel.INotifyPropertyChanged
    {
        private void CalcoloAnnualeBonusDL32020(decimal reddito)
        {
            int aa = CedolinitipiCorrente.AACertificazione;
            if (AttivitaCorrente.TipoPaghe == "F") return;

            // The threshold drops to 15000 from certification year 2022.
            decimal soglia = 28000;
            if (aa >= 2022)
                soglia = 15000;


            if (InfoGlobali.LicenzaUso == "21" && AttivitaCorrente.TipoPaghe == "E") return;

            // Ver. 1.1 Verifico se posso fare la clausloa di salvaguardia
            decimal BonusAggiuntivo = DatoStorico(StoricoCedoliniFiscale, "BonusDL32020") + DatoRapportiPrecedenti("BonusDL32020");

            bool SalvaguardiaBonus = false;
            if (!CedolinoCorrente.Piede.RedditoSalvaguardia.IsNullOrZero()) SalvaguardiaBonus = true;

            // The bonus is not due when excluded, when income reaches the threshold, or when gross
            // tax net of the personal deduction is zero or negative.
            if (DipendenteCorrente.RapportoLavoro.swEsclusioneBonusDL662014 == true || reddito >= soglia || FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.ImpostaLordaAnno) - FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.DetrazionePersonale) <= 0)
            {
                // Modifica Ver. 1.1
                if (AnnoCorrente == 2020 && BonusAggiuntivo > 0 && reddito <= soglia)
                {
                    if (!SalvaguardiaBonus)
                    {
                        // The safeguard clause is offered only for 2020 with short-time work hours
                        // in history and bonus already paid.
                        if (DatoStorico(StoricoCedoliniFiscale, "OreCig") != 0)
                        {
                            if (MessageBox.Show("Applico clausola di salvaguardia bonus?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            {
                                {
                                    // Safeguard income adds the provider's figure to this year's
                                    // taxable income; once set, later runs skip the question.
                                    CedolinoCorrente.Piede.RedditoSalvaguardia = provider.CalcolaSalvaguardiaBonus(AnnoCorrente, DipendenteCorrente) + CedolinoCorrente.Piede.ImponibileFiscaleAnno;
                                    SalvaguardiaBonus = true;
                                }
                            }
                        }
                    }
                }

                if (!SalvaguardiaBonus)
                {
                    // Ver. 1.1 differenzio a secondo che ci sia già un bonus dell'anno precedente
                    if (BonusAggiuntivo != 0 && CedolinoCorrente.swEsclusioneRestituzioneBonusDL342020 != true)
                    {
                        DateTime Dal;
                        DateTime Al;

                        InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out Dal, out Al);
                        bool Forza = false;
                        // A termination on or before month end forces one-shot recovery, since no
                        // later payslips remain for instalments.
                        if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null && DipendenteCorrente.RapportoLavoro.DataLicenziamento <= Al)
                            Forza = true;

                        // These licences may choose one-shot recovery even above 60; the question
                        // is skipped when it is already forced.
                        if ((InfoGlobali.LicenzaUso == "771" || InfoGlobali.LicenzaUso == "1021" || InfoGlobali.LicenzaUso == "999" || InfoGlobali.LicenzaUso == "834" || InfoGlobali.LicenzaUso == "984" || InfoGlobali.LicenzaUso == "894" || InfoGlobali.LicenzaUso == "599") && BonusAggiuntivo >= 60 && !Forza)
                        {
                            if (MessageBox.Show("Vuoi trattenere il bonus in un'unica soluzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                Forza = true;
                        }

                        // Up to 60, or when the employment ends within this month, the whole
                        // amount paid is withheld at once.
                        if (BonusAggiuntivo <= 60 || Forza)
                        {
                            CedolinoCorrente.Piede.BonusDL32020 = BonusAggiuntivo * (decimal)-1;
                            AggiungiVoceCorpoAutomatica("A", 62, CedolinoCorrente.Piede.BonusDL32020);
                        }
                        else
                        {
                            // Instalment recovery: one eighth is withheld now, e.g. 480 gives
                            // 60.00 this month and 420.00 still owed; a "D" payslip withholds
                            // nothing and leaves the full amount owed.
                            decimal BonusMese = FunzioniNumeriche.Arrotonda(BonusAggiuntivo / 8, 2);
                            if (CedolinitipiCorrente.Tipo == "D") BonusMese = 0;

                            decimal BonusRecuperare = BonusAggiuntivo - BonusMese;
                            CedolinoCorrente.Piede.BonusDL32020 = BonusMese * (decimal)-1;
                            if (BonusMese != 0)
                                AggiungiVoceCorpoAutomatica("A", 63, BonusMese);

                            CedolinoCorrente.Piede.BonusDL32020Dovuto = BonusRecuperare;
                            AggiungiVoceCorpoAutomatica("A", 64, CedolinoCorrente.Piede.BonusDL32020Dovuto);

                        }
                    }

                    // Without safeguard the bonus is not due, so the routine stops after recovery
                    // unless restitution is excluded.
                    if (CedolinoCorrente.swEsclusioneRestituzioneBonusDL342020 != true)
                        return;
                }
            }

            decimal bonus = 1200;
            int GiorniDetrazioni = FunzioniNumeriche.ToInt(CedolinoCorrente.Piede.GiorniDetrazioniAnno);
            if (CedolinitipiCorrente.AACertificazione == 2020)
            {
                bonus = 600;
                // Aggiungo anche se necessitano i giorni dello storico del secondo semestre
                GiorniDetrazioni = FunzioniNumeriche.ToInt(StoricoCedoliniFiscale.Where(x => (x.MeseCompetenza % 100) >= 7).Sum(x => x.GiorniDetrazioni));
                // E anche i giorni del rapporto precedente
                GiorniDetrazioni += (int)DatoRapportiPrecedenti("GiorniDetrazioniSecondoSemestre");

                if (MeseCorrente >= 7 && CedolinoCorrente.GiorniDetrazioni.HasValue && CedolinoCorrente.swCedolinoNonPagato != true)
                {
                    if (CedolinoCorrente.DataInizioCompenso.IsNullOrZero())
                        GiorniDetrazioni += CedolinoCorrente.GiorniDetrazioni.Value;
                    else
                    {
                        // Arcoobaleno viene prese come intere il mese
                        DateTime aggancio20202 = new DateTime(2020, 7, 1);
                        // A period starting on or after 1 July keeps the payslip's own day count.
                        if (CedolinoCorrente.DataInizioCompenso >= aggancio20202)
                            GiorniDetrazioni += CedolinoCorrente.GiorniDetrazioni.Value;
                        else
                        {
                            // Ho ricalcolato i giorni a parte su base giornaliera
                            GiorniDetrazioni += ((TimeSpan)(CedolinoCorrente.DataFineCompenso - aggancio20202)).Days + 1;
                        }

                    }
                }
            }

            // With safeguard or excluded restitution the bonus is computed even when no net tax is
            // due.
            if ((CedolinoCorrente.Piede.ImpostaLordaAnno - FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.DetrazionePersonale)) > 0
                || CedolinoCorrente.swEsclusioneRestituzioneBonusDL342020 == true
                || SalvaguardiaBonus)
            {

                if (CedolinitipiCorrente.AACertificazione == 2020)
                    CedolinoCorrente.Piede.BonusDL32020 = Math.Round(bonus * GiorniDetrazioni / 184, 2);
                else
                    CedolinoCorrente.Piede.BonusDL32020 = Math.Round(bonus * GiorniDetrazioni / 365, 2);

                // What was already paid this year or in earlier employment relationships is netted
                // out, so only the difference is posted.
                CedolinoCorrente.Piede.BonusDL32020 -= BonusAggiuntivo;
                AggiungiVoceCorpoAutomatica("A", 62, CedolinoCorrente.Piede.BonusDL32020);
            }
        }

    }
}
