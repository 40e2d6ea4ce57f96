using System;
using LibreriaPaghe;
using CalcoloCedolini.Model;
using System.ComponentModel;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.Model;
using Libreria;
using static Libreria.Utility;
using CalcoloCedolini.DataAccess;

namespace CalcoloCedolini.VVModel;

public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
{
    #region Calcoli bonus DL66/2014
    private void CalcoloMensileBonusDL662014(NucleoFamiliare nucleofamiliare)
    {
        int swFerie6Mesi2016_240 = 240;
        int swFerie6Mesi2016_80 = 80;
        if (AttivitaCorrente.TipoPaghe == "F") return;
        decimal limiteMin = 24000; // limite da verificare periodicamente
        decimal limiteMax = 26000; // limite da verificare periodicamente
        if (AnnoCorrente >= 2018)
        {
            limiteMin = 24600;
            limiteMax = 26600;
        }
        if (InfoGlobali.LicenzaUso == "21" && AttivitaCorrente.TipoPaghe == "E") return;
        decimal reddito = nucleofamiliare.Reddito;
        // Determinazione giorni CdL
        int giorni = 0;
        // Seasonal farm workers use planned days times 1.2, truncated. For example, 150 planned
        // days gives 180. Days from earlier employments and from fiscal history are added, and
        // days already in this payroll's history are taken off. Income is then projected from this
        // payslip's taxable pay per detraction day.
        if (DipendenteCorrente.swAgricoloOTD && !DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli.IsNullOrZero())
        {
            giorni = (int)(DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli * 1.2m)
                + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
            giorni -= (int)DatoStorico(StoricoCedolini, "GiorniDetrazioni");
            giorni += (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni");
            reddito = Math.Round((decimal)CedolinoCorrente.Piede.ImponibileFiscale / (decimal)CedolinoCorrente.GiorniDetrazioni * giorni, 0);
        }
        // Verifiche
        if (reddito >= limiteMax) return;
        // Calcolo importo da corrispondere
        decimal bonus = 640;
        DateTime dInizioBonus = new DateTime(2014, 1, 1);
        DateTime dInizioBonusAnnuale = new DateTime(2014, 5, 1);
        DateTime dFineBonus = new DateTime(2014, 12, 31);
        if (AnnoCorrente >= 2015)
        {
            bonus = 960;
            dInizioBonus = new DateTime(AnnoCorrente, 1, 1);
            dInizioBonusAnnuale = new DateTime(AnnoCorrente, 1, 1);
            dFineBonus = new DateTime(AnnoCorrente, 12, 31);
        }
        // The bonus tapers linearly to zero across the 2000-wide band above limiteMin. Example:
        // 960 at income 25600 with limiteMin 24600 gives 960 * (1 - 1000/2000) = 480.
        if (reddito > limiteMin)
            bonus = Math.Round(bonus * (1m - (reddito - limiteMin) / 2000m), 2);
        // Importo proporzionale al periodo lavorato
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonus) dInizioBonus = DipendenteCorrente.RapportoLavoro.DataAssunzione;
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonusAnnuale) dInizioBonusAnnuale = DipendenteCorrente.RapportoLavoro.DataAssunzione;
        if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value.Year >= AnnoCorrente
            && DipendenteCorrente.RapportoLavoro.DataTerminePrevista < dFineBonus)
            dFineBonus = DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value;
        // Days in the employment window inclusive of both ends, plus days from earlier
        // employments. This total drives proration against 365 days.
        int giorniRapporto = dFineBonus.Subtract(dInizioBonus).Days + 1
            + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
        // For hires in the current year, the count restarts from the current month, or from the
        // hire date if that is later. Days already in fiscal history are added back.
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente)
        {
            dInizioBonusAnnuale = new DateTime(AnnoCorrente, MeseCorrente, 1);
            if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonusAnnuale) dInizioBonusAnnuale = DipendenteCorrente.RapportoLavoro.DataAssunzione;
            giorniRapporto = dFineBonus.Subtract(dInizioBonusAnnuale).Days + 1
                + (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni") + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
        }
        int giorniStorico = dFineBonus.Subtract(dInizioBonusAnnuale).Days + 1;
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente && DipendenteCorrente.swAgricoloOTD && !DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli.IsNullOrZero())
        {
            giorniRapporto = giorni;
            giorniStorico = giorni - (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni");
            // A negative remainder means the planned farm days were already covered by earlier
            // payslips, so no bonus is due.
            if (giorniStorico < 0) return; // Già riconosciuto bonus in precedenza
        }
        // Example: 960 over 182 days gives 960 * 182 / 365 = 478.68.
        if (giorniRapporto < 365) bonus = Math.Round(bonus * giorniRapporto / 365, 2);
        // Modifico bonus con eventuali storici
        bonus -= DatoRapportiPrecedenti("BonusDL662014");
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente)
            bonus -= DatoStorico(StoricoCedoliniFiscale, "BonusDL662014");
        if (bonus <= 0) return;
        // Calcolo importo orario
        decimal bonusOra = bonus / giorniStorico;
        decimal imposta = 0;
        decimal detrazione = 0;
        // 2022: modifica acconto fisso
        NucleoFamiliare nf = new NucleoFamiliare(DipendenteCorrente.Anagrafica.Id, AnnoCorrente);
        GestioneDB.CopiaProprieta(nucleofamiliare, nf);
        if (nf.AliquotaFissa != 0 && nf.swAlqFissaConguaglio) imposta = Math.Round(reddito * nf.AliquotaFissa / 100, 2);
        else imposta = CalcoloImposte.ImpostaOrdinaria(AnnoCorrente, TipoCalcolo.Conguaglio, reddito);
        nf.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.Semplificata;
        nf.stringaStatoCivile = DipendenteCorrente.Anagrafica.StatoCivile;
        if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero()) nf.TipoAssunzione = "D";
        if (Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa) && string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali))
            nf.TipoAssunzione = "I";
        if (nf.swDetrazioniAnnualiMesiLavorati) nf.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.AltroContribuente;
        nf.NumeroGiorni = giorniRapporto;
        // When detractions are excluded for this payslip, detrazione stays 0, so any positive tax
        // allows the bonus.
        if (!CedolinoCorrente.swEsclusioneDetrazione.GetValueOrDefault())
        {
            nf.CalcoloDetrazioni();
            detrazione = nf.DetrazionePersonale;
        }
        if (imposta - detrazione > 0)
        {
            CedolinoCorrente.Piede.BonusDL662014 = Math.Round(bonusOra * (decimal)CedolinoCorrente.GiorniDetrazioni, 2);
            if (DipendenteCorrente.IdRapportoLavoro == 4780 && InfoGlobali.LicenzaUso == "29")
            {
                if (MeseCorrente == 6 && AnnoCorrente == 2016) CedolinoCorrente.Piede.BonusDL662014 = swFerie6Mesi2016_240;
                else if (MeseCorrente > 6 && AnnoCorrente == 2016) CedolinoCorrente.Piede.BonusDL662014 = swFerie6Mesi2016_80;
            }
            // Code 60 is the pay item carrying the DL66/2014 bonus. The annual adjustment posts to
            // the same code.
            AggiungiVoceCorpoAutomatica("A", 60, CedolinoCorrente.Piede.BonusDL662014);
        }
    }
    /// <summary>
    /// Year-end adjustment: computes the bonus due for the year, subtracts what was already paid,
    /// and posts the difference or the recovery.
    /// </summary>
    private void CalcoloAnnualeBonusDL662014(decimal reddito)
    {
        if (AttivitaCorrente.TipoPaghe == "F") return;
        decimal limiteMin = 24000; // limite da verificare periodicamente
        decimal limiteMax = 26000; // limite da verificare periodicamente
        if (AnnoCorrente >= 2018)
        {
            limiteMin = 24600;
            limiteMax = 26600;
        }
        int giorni = CedolinoCorrente.Piede.GiorniDetrazioniAnno.ToInt();
        // For 2020 certificates, only days up to 30 June count. History rows are filtered by month
        // of competence, taken as MeseCompetenza modulo 100.
        if (CedolinitipiCorrente.AACertificazione == 2020)
        {
            giorni = StoricoCedoliniFiscale.Where(x=>x.MeseCompetenza%100 <= 6).Sum(x=>x.GiorniDetrazioni).ToInt();
            // The current payslip's days are added whole only for a paid payslip in the first
            // half-year. Otherwise only the part of bridator pay period up to 30 June is added.
            if (MeseCorrente <= 6 && CedolinoCorrente.GiorniDetrazioni.HasValue && CedolinoCorrente.swCedolinoNonPagato != true)
                giorni += CedolinoCorrente.GiorniDetrazioni.Value;
            else
            {
                DateTime dtMaxDL342020 = new DateTime(2020, 6, 30);
                if (!CedolinoCorrente.DataInizioCompenso.IsNullOrZero())
                {
                    if (CedolinoCorrente.DataFineCompenso<=dtMaxDL342020)
                        giorni += CedolinoCorrente.GiorniDetrazioni.Value;
                    else if (CedolinoCorrente.DataInizioCompenso<dtMaxDL342020)
                    {
                        giorni += dtMaxDL342020.Subtract(CedolinoCorrente.DataInizioCompenso.Value).Days + 1;
                        // This caps the first-half total at 181 days.
                        if (giorni > 181) giorni = 181;
                    }
                }
            }
            // Days from earlier employments are included, minus their second-half days, so only
            // first-half days remain.
            giorni += (int)DatoRapportiPrecedenti("GiorniDetrazioni")
                - (int)DatoRapportiPrecedenti("GiorniDetrazioniSecondoSemestre");
            // When February history totals 29 days, one day is taken off the count.
            if (StoricoCedoliniFiscale.Where(x => x.MeseCompetenza % 100 == 2).Sum(x => x.GiorniDetrazioni).ToInt() == 29) giorni--;
        }
        if (InfoGlobali.LicenzaUso == "21" && AttivitaCorrente.TipoPaghe == "E") return;
        decimal bonusSuperamento = DatoStorico(StoricoCedoliniFiscale, "BonusDL662014") + DatoRapportiPrecedenti("BonusDL662014");
        bool swBypassReddito = false;
        // The bonus already paid in the year, from this payroll's fiscal history plus earlier
        // employments, is handled here in one of three ways. It is recovered in full when the
        // employee is excluded, income reaches limiteMax, or net annual tax is zero or less. For
        // 2020 the safeguard clause can bypass this instead.
        if (DipendenteCorrente.RapportoLavoro.swEsclusioneBonusDL662014 == true || reddito >= limiteMax
            || CedolinoCorrente.Piede.ImpostaLordaAnno.ToDecimal() - CedolinoCorrente.Piede.DetrazionePersonale.ToDecimal() <= 0)
        {
            if (AnnoCorrente == 2020 && bonusSuperamento > 0)
            {
                // Anno 2020 - clausola di salvaguardia
                if (DatoStorico(StoricoCedoliniFiscale, "OreCig") != 0 && reddito <= limiteMax)
                {
                    if (MessageBox.Show("Applico clausola di salvaguardia bonus?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        // IMPOSTO REDDITO SALVAGUARDIA
                        CedolinoCorrente.Piede.RedditoSalvaguardia = provider.CalcolaSalvaguardiaBonus(AnnoCorrente, DipendenteCorrente) + CedolinoCorrente.Piede.ImponibileFiscaleAnno;
                        swBypassReddito = true;
                    }
                }
            }
            if (!swBypassReddito)
            {
                // The recovery is posted as a negative amount unless this payslip is flagged to
                // skip the repayment. A zero balance posts nothing, but the method still returns.
                if (bonusSuperamento != 0 && CedolinoCorrente.swEsclusioneRestituzioneBonusDL342020 != true)
                {
                    CedolinoCorrente.Piede.BonusDL662014 = bonusSuperamento * -1;
                    AggiungiVoceCorpoAutomatica("A", 60, CedolinoCorrente.Piede.BonusDL662014);
                }
                return;
            }
        }
        decimal bonus = 640;
        if (AnnoCorrente >= 2015) bonus = 960;
        if (reddito > limiteMin)
            bonus = Math.Round(bonus * (1m - ((reddito - limiteMin) / 2000m)), 2);
        if (CedolinoCorrente.Piede.ImpostaLordaAnno - CedolinoCorrente.Piede.DetrazionePersonale.ToDecimal() > 0 || swBypassReddito)
        {
            // The year-end bonus is prorated on detraction days, with previous payments netted.
            // Example: 960 * 182 / 365 = 478.68, minus 400 paid = 78.68 posted.
            CedolinoCorrente.Piede.BonusDL662014 = Math.Round(bonus * giorni / 365, 2);
            CalcoloCedolini.Model.Cedolinipiede piede = CedolinoCorrente.Piede;
            piede.BonusDL662014 = piede.BonusDL662014 - bonusSuperamento;
            // An adjustment of 2.65 or less in absolute value is not posted, and the field is
            // cleared to null.
            if (Math.Abs(piede.BonusDL662014.Value) > 2.65m)
            {
                AggiungiVoceCorpoAutomatica("A", 60, CedolinoCorrente.Piede.BonusDL662014);
            }
            else
            {
                piede.BonusDL662014 = null;
            }
        }
    }
    #endregion


    #region Calcoli Bonus DL32/2020
    /// <summary>
    /// Monthly DL3/2020 bonus. The day and detraction logic mirrors the DL66/2014 method, but it
    /// uses a flat daily rate.
    /// </summary>
    private void CalcoloMensileBonusDL32020(NucleoFamiliare nucleofamiliare)
    {
        if (AttivitaCorrente.TipoPaghe == "F") return;
        decimal limiteMin = 28000; // limite da verificare periodicamente
        // From 2022 the income ceiling drops to 15000. Unlike the DL66 bonus, there is no taper:
        // income above limiteMin gives nothing.
        if (AnnoCorrente >= 2022) limiteMin = 15000;
        if (InfoGlobali.LicenzaUso == "21" && AttivitaCorrente.TipoPaghe == "E") return;
        decimal reddito = nucleofamiliare.Reddito;
        // Determinazione giorni CdL
        int giorni = 0;
        if (DipendenteCorrente.swAgricoloOTD && !DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli.IsNullOrZero())
        {
            giorni = (int)(DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli * 1.2m)
                + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
            giorni -= (int)DatoStorico(StoricoCedolini, "GiorniDetrazioni");
            giorni += (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni");
            reddito = Math.Round((decimal)CedolinoCorrente.Piede.ImponibileFiscale / (decimal)CedolinoCorrente.GiorniDetrazioni * giorni, 0);
        }

        // Verifiche
        if (reddito > limiteMin)
        {
            return;
        }
        // Calcolo importo da corrispondere
        decimal bonus = 1200;
        // The daily rate is fixed at 1200 over 365 days. For 2020 it is 600 over 184 days, about
        // 3.26 a day.
        decimal bonusOra = bonus / 365;
        if (AnnoCorrente == 2020)
        {
            bonus = 600;
            bonusOra = bonus / 184;
        }
        DateTime dInizioBonus = new DateTime(AnnoCorrente, 1, 1);
        DateTime dInizioBonusAnnuale = new DateTime(AnnoCorrente, 1, 1);
        DateTime dFineBonus = new DateTime(AnnoCorrente, 12, 31);
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonus) dInizioBonus = DipendenteCorrente.RapportoLavoro.DataAssunzione;
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonusAnnuale) dInizioBonusAnnuale = DipendenteCorrente.RapportoLavoro.DataAssunzione;
        if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value.Year >= AnnoCorrente
            && DipendenteCorrente.RapportoLavoro.DataTerminePrevista < dFineBonus)
            dFineBonus = DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value;
        int giorniRapporto = dFineBonus.Subtract(dInizioBonus).Days + 1
            + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente)
        {
            dInizioBonusAnnuale = new DateTime(AnnoCorrente, MeseCorrente, 1);
            if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonusAnnuale) dInizioBonusAnnuale = DipendenteCorrente.RapportoLavoro.DataAssunzione;
            giorniRapporto = dFineBonus.Subtract(dInizioBonusAnnuale).Days + 1
                + (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni") + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
        }
        int giorniStorico = dFineBonus.Subtract(dInizioBonusAnnuale).Days + 1;
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente && DipendenteCorrente.swAgricoloOTD && !DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli.IsNullOrZero())
        {
            giorniRapporto = giorni;
            giorniStorico = giorni - (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni");
            // This is clamped to 0 rather than returning. The daily rate here does not depend on
            // giorniStorico.
            if (giorniStorico < 0) giorniStorico = 0;
        }
        decimal imposta = 0;
        decimal detrazione = 0;
        // 2022: modifica acconto fisso
        NucleoFamiliare nf = new NucleoFamiliare(DipendenteCorrente.Anagrafica.Id, AnnoCorrente);
        GestioneDB.CopiaProprieta(nucleofamiliare, nf);
        if (nf.AliquotaFissa != 0 && nf.swAlqFissaConguaglio) imposta = Math.Round(reddito * nf.AliquotaFissa / 100, 2);
        else imposta = CalcoloImposte.ImpostaOrdinaria(AnnoCorrente, TipoCalcolo.Conguaglio, reddito);
        nf.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.Semplificata;
        nf.stringaStatoCivile = DipendenteCorrente.Anagrafica.StatoCivile;
        if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero()) nf.TipoAssunzione = "D";
        if (Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa) && string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali))
            nf.TipoAssunzione = "I";
        if (nf.swDetrazioniAnnualiMesiLavorati) nf.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.AltroContribuente;
        nf.NumeroGiorni = giorniRapporto;
        if (!CedolinoCorrente.swEsclusioneDetrazione.GetValueOrDefault())
        {
            nf.CalcoloDetrazioni();
            detrazione = nf.DetrazionePersonale;
        }
        if (imposta - detrazione > 0)
        {
            CedolinoCorrente.Piede.BonusDL32020 = Math.Round(bonusOra * (decimal)CedolinoCorrente.GiorniDetrazioni, 2);
            // Code 62 is the pay item carrying the DL3/2020 bonus.
            AggiungiVoceCorpoAutomatica("A", 62, CedolinoCorrente.Piede.BonusDL32020);
        }
    }
    #endregion

}
