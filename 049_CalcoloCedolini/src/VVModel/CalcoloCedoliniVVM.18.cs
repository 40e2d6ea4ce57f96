using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;

using Microsoft.VisualBasic;

using Libreria;
using Libreria.Annuario;
using Libreria.CheckBoxTreeView;
using Libreria.VVUtil;
using Presenze;
using GestioneAnagrafica.Model;
using GestioneAnagrafica;
using CalcoloCedolini.Model;
using CalcoloCedolini.View;
using LibreriaPaghe;
using GestioneAnagrafica.VVModel;
using GestioneAnagrafica.ArchivioCtr;
using GestioneAnagrafica.Paghe;
using JConsole = System.Console;
using GestioneAnagrafica.Cedolini;
using GestioneAnagrafica.Paghe.ClassiSupporto;
using System.Net.Cache;
using GestioneAnagrafica.Annuario;
using GestioneAnagrafica.Cedolini.Generico;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds one contribution line for the given body on the current payslip, adds it to
        /// CedolinoCorrente.Enti and writes the capped base and employee share back into the
        /// appoggio arrays. Every early return leaves the payslip without a line for this body.
        /// </summary>
        private void CalcoloRitenutaEnte(AppoggioImponibili appoggio, Ritenuteenti ente)
        {
            if (ente.swEsclusioneMensilitaAggiuntive == true && CedolinitipiCorrente.Tipo != "O")
                return;
            if (!FunzioniNumeriche.IsNullOrZero(ente.MeseEffettuazione) && MeseCorrente != ente.MeseEffettuazione)
                return;
            // A body with a seniority threshold in months only applies to fixed-term contracts
            // that reach it. It is skipped if no start or extension window, shifted by that many
            // months, still ends on or after bridator own end date. With no planned end date the check
            // is not made at all.
            if (!FunzioniNumeriche.IsNullOrZero(ente.MesiAnzianitaTempiDeterminati))
            {
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                {
                    DateTime?[] Appoggio = new DateTime?[7];
                    Appoggio[0] = DipendenteCorrente.RapportoLavoro.DataAssunzione;
                    Appoggio[1] = DipendenteCorrente.RapportoLavoro.DataProroga2;
                    Appoggio[2] = DipendenteCorrente.RapportoLavoro.DataProroga3;
                    Appoggio[3] = DipendenteCorrente.RapportoLavoro.DataProroga4;
                    Appoggio[4] = DipendenteCorrente.RapportoLavoro.DataProroga5;
                    // DataProroga goes into the first free slot after the hiring date, so the list
                    // stays packed with no gaps before the scan below.
                    if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataProroga))
                    {
                        Int32 Contatore = 1;
                        while (!FunzioniNumeriche.IsNullOrZero(Appoggio[Contatore]))
                            Contatore++;
                        Appoggio[Contatore] = DipendenteCorrente.RapportoLavoro.DataProroga;
                    }
                    Boolean TrovatoIntervallo = false;
                    DateTime dtDataInizio;
                    DateTime dtDataFine;
                    for (Int32 Contatore = 0; Contatore <= 6; Contatore++)
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(Appoggio[Contatore]))
                        {
                            dtDataInizio = Appoggio[Contatore].Value.AddMonths((int)ente.MesiAnzianitaTempiDeterminati).AddDays(-1);
                            // A window ends the day before the next date in the list, or on the
                            // planned end date for the last one. Example: hired 1 Jan with a
                            // 6-month threshold, the start becomes 30 Jun, so an extension dated 1
                            // May (end 30 Apr) does not qualify.
                            if (!FunzioniNumeriche.IsNullOrZero(Appoggio[Contatore + 1]))
                                dtDataFine = Appoggio[Contatore + 1].Value.AddDays(-1);
                            else
                                dtDataFine = DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value;
                            if (dtDataFine >= dtDataInizio)
                            {
                                TrovatoIntervallo = true;
                                break;
                            }
                        }
                    }
                    if (!TrovatoIntervallo)
                        return;
                }
            }
            //Se l'ente è il fasdapi e il mese non è 3, 6, 9, 12, non devo calcolare nulla
            if (ente.CodiceF24 == "FASD")
            {
                if (MeseCorrente % 3 != 0)
                    return;
            }
            //Se ho già aggiunto questo ente, salto e vado avanti
            if (CedolinoCorrente.Enti.FirstOrDefault(z => z.IdEnte == ente.Id) != null)
                return;
            // For these two tax codes, an "I" body already present on any stored payslip of the
            // same accrual month is not added again.
            if ((AziendaCorrente.CodiceFiscale == "04321630651" || AziendaCorrente.CodiceFiscale == "04509500650") && ente.TipoRitenuta == "I")
            {
                foreach (Cedolini z in StoricoCedolini.Where(x => x.MeseCompetenza == CedolinitipiCorrente.MeseCompetenza))
                {
                    //Verifica se l'inpdap è già stato calcolato sull'ordinario
                    if (z.Enti.Count(x => x.IdEnte == ente.Id) != 0)
                        return;
                }
            }
            // The contribution rates are those with the latest Decorrenza on or before the first
            // day of the current month. If no rate is in force yet, nothing is added.
            DateTime decorrenza = new DateTime(AnnoCorrente, MeseCorrente, 1);
            Ritenutecontributi ctr = ente.Contributi.Where(x => x.Decorrenza <= decorrenza).OrderByDescending(o => o.Decorrenza).FirstOrDefault();
            if (ctr == null)
                return;
            Cedolinienti entiAppoggio = new Cedolinienti();
            entiAppoggio.Tipo = "A";
            entiAppoggio.IdEnte = ente.Id;
            entiAppoggio.Imponibile = appoggio.imponibilisociali[1, ente.NumeroImponibile1];
            if (ente.Codice == "PMIWELFARE")
                entiAppoggio.Imponibile = CedolinoCorrente.Piede.ImponibileTfr;
            // TipoMinimale turns the stored minimum into a monthly figure. "O" multiplies it by
            // Buffer[41], "G" by Buffer[42], "M" keeps it as is, and "A" divides the yearly amount
            // by 12. Example: 1200 with "A" gives 100.00. An unknown type keeps the stored value.
            if (!String.IsNullOrEmpty(ente.TipoMinimale) && !FunzioniNumeriche.IsNullOrZero(ctr.Minimale))
            {
                decimal minEnte = (decimal)ctr.Minimale;
                switch (ente.TipoMinimale)
                {
                    case "O":
                        minEnte = Math.Round(minEnte * DipendenteCorrente.Buffer[41], 2);
                        break;
                    case "G":
                        minEnte = Math.Round(minEnte * DipendenteCorrente.Buffer[42], 2);
                        break;
                    case "M":
                        break;
                    case "A":
                        minEnte = Math.Round(minEnte / 12, 2);
                        break;
                }
                if (entiAppoggio.Imponibile < minEnte)
                    entiAppoggio.Imponibile = minEnte;
            }
            // Imponibile keeps the full base after the minimum is applied. Imponibile1 is the part
            // that gets the first rate and may be rounded to whole units.
            entiAppoggio.Imponibile1 = entiAppoggio.Imponibile;
            if (ente.swArrotondamento == true)
                entiAppoggio.Imponibile1 = Math.Round((decimal)entiAppoggio.Imponibile1, 0);
            entiAppoggio.Imponibile2 = 0;
            if (!String.IsNullOrEmpty(ente.TipoMassimale) && !FunzioniNumeriche.IsNullOrZero(ctr.Massimale1))
            {
                decimal mas1 = (decimal)ctr.Massimale1;
                switch (ente.TipoMassimale)
                {
                    case "O":
                        mas1 = Math.Round(mas1 * DipendenteCorrente.Buffer[41], 2);
                        break;
                    case "G":
                        mas1 = Math.Round(mas1 * DipendenteCorrente.Buffer[42], 2);
                        break;
                    case "M":
                        break;
                    case "A":
                        mas1 = Math.Round(mas1 / 12, 2);
                        break;
                }
                // The ceiling is always rounded to a whole figure, whatever the type.
                mas1 = Math.Round(mas1, 0);
                if (entiAppoggio.Imponibile1 > mas1)
                {
                    // The part above the first ceiling goes to Imponibile2. If there is a second
                    // ceiling, that part is limited to mas2 minus Imponibile1. Example: base 5000,
                    // mas1 3000, mas2 4000 gives 3000 and 1000. With no Massimale2, mas2 equals
                    // mas1, so the surplus is first reduced and then set to zero.
                    entiAppoggio.Imponibile2 = entiAppoggio.Imponibile - mas1;
                    entiAppoggio.Imponibile1 = mas1;
                    decimal mas2 = mas1;
                    if (!FunzioniNumeriche.IsNullOrZero(ctr.Massimale2))
                    {
                        mas2 = (decimal)ctr.Massimale2;
                        switch (ente.TipoMassimale)
                        {
                            case "O":
                                mas2 = Math.Round(mas2 * DipendenteCorrente.Buffer[41], 2);
                                break;
                            case "G":
                                mas2 = Math.Round(mas2 * DipendenteCorrente.Buffer[42], 2);
                                break;
                            case "M":
                                break;
                            case "A":
                                mas2 = Math.Round(mas2 / 12, 2);
                                break;
                            default:
                                break;
                        }
                    }
                    mas2 = Math.Round(mas2, 0);
                    if (entiAppoggio.Imponibile > mas2)
                        entiAppoggio.Imponibile2 = mas2 - (decimal?)entiAppoggio.Imponibile1;
                }
            }
            switch (ente.TipoRitenuta)
            {
                // For "I" the stored values are copied as amounts, not as rates, and the bases are
                // cleared. This means the fiscal base below receives zero for NumeroImponibile1.
                case "I"://INPS
                    entiAppoggio.ContributoDipendente1 = ctr.CtrDipendente1;
                    entiAppoggio.ContributoDipendente2 = ctr.CtrDipendente2;
                    entiAppoggio.ContributoAzienda1 = ctr.CtrAzienda1;
                    entiAppoggio.ContributoAzienda2 = ctr.CtrAzienda2;
                    entiAppoggio.Imponibile1 = 0;
                    entiAppoggio.Imponibile2 = 0;
                    break;
                // "O" and "G" treat the stored values as amounts per unit, multiplied by
                // Buffer[41] or Buffer[42]. These amounts are not rounded.
                case "O":
                    entiAppoggio.ContributoDipendente1 = ctr.CtrDipendente1 * DipendenteCorrente.Buffer[41];
                    entiAppoggio.ContributoDipendente2 = ctr.CtrDipendente2 * DipendenteCorrente.Buffer[41];
                    entiAppoggio.ContributoAzienda1 = ctr.CtrAzienda1 * DipendenteCorrente.Buffer[41];
                    entiAppoggio.ContributoAzienda2 = ctr.CtrAzienda2 * DipendenteCorrente.Buffer[41];
                    break;
                case "G":
                    entiAppoggio.ContributoDipendente1 = ctr.CtrDipendente1 * DipendenteCorrente.Buffer[42];
                    entiAppoggio.ContributoDipendente2 = ctr.CtrDipendente2 * DipendenteCorrente.Buffer[42];
                    entiAppoggio.ContributoAzienda1 = ctr.CtrAzienda1 * DipendenteCorrente.Buffer[42];
                    entiAppoggio.ContributoAzienda2 = ctr.CtrAzienda2 * DipendenteCorrente.Buffer[42];
                    break;
                case "P":
                default:
                    if (ctr.CtrDipendente1 != null)
                    {
                        entiAppoggio.NumeroImponibile1 = ente.NumeroImponibile1;
                        // Percent rates are applied to the capped base and rounded to cents.
                        // Example: 3000 at 9.19 gives 275.70.
                        entiAppoggio.ContributoDipendente1 = Math.Round(((decimal)entiAppoggio.Imponibile1 * (decimal)ctr.CtrDipendente1) / 100, 2);
                    }
                    if (ctr.CtrAzienda1 != null)
                    {
                        entiAppoggio.ContributoAzienda1 = Math.Round(((decimal)entiAppoggio.Imponibile1 * (decimal)ctr.CtrAzienda1) / 100, 2);
                    }
                    // Only employer shares of bodies with a CodiceDma are reduced to the
                    // qualification's exemption percentage. The employee shares stay the same.
                    if (!FunzioniNumeriche.IsNullOrZero(entiAppoggio.ContributoAzienda1) && !FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) && !String.IsNullOrEmpty(ente.CodiceDma))
                        entiAppoggio.ContributoAzienda1 = Math.Round(((decimal)entiAppoggio.ContributoAzienda1 * (Decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100, 2);
                    // The second rate applies only when there is a surplus above the first
                    // ceiling.
                    if (ctr.CtrDipendente2 != null && entiAppoggio.Imponibile2 != null && entiAppoggio.Imponibile2 != 0)
                    {
                        entiAppoggio.NumeroImponibile2 = ente.NumeroImponibile2;
                        entiAppoggio.ContributoDipendente2 = Math.Round(((decimal)entiAppoggio.Imponibile2 * (decimal)ctr.CtrDipendente2) / 100, 2);
                    }
                    if (ctr.CtrAzienda2 != null && entiAppoggio.Imponibile2 != null && entiAppoggio.Imponibile2 != 0)
                    {
                        entiAppoggio.ContributoAzienda2 = Math.Round(((decimal)entiAppoggio.Imponibile2 * (decimal)ctr.CtrAzienda2) / 100, 2);
                    }
                    if (!FunzioniNumeriche.IsNullOrZero(entiAppoggio.ContributoAzienda2) && !FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) && !String.IsNullOrEmpty(ente.CodiceDma))
                        entiAppoggio.ContributoAzienda2 = Math.Round(((decimal)entiAppoggio.ContributoAzienda2 * (Decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100, 2);
                    break;
            }
            //Controllo sugli importi
            decimal? contributoDipendente1 = FunzioniNumeriche.AggiungiValore(ctr.CtrDipendente1, ctr.CtrAzienda1);
            // The base numbers are set again whenever the body has any rate, even for "I", "O" and
            // "G" types that skipped the block above.
            if (!FunzioniNumeriche.IsNullOrZero(contributoDipendente1) && ente.NumeroImponibile1 != 0)
                entiAppoggio.NumeroImponibile1 = (Byte)ente.NumeroImponibile1;
            decimal? contributoDipendente2 = FunzioniNumeriche.AggiungiValore(ctr.CtrDipendente2, ctr.CtrAzienda2);
            if (!FunzioniNumeriche.IsNullOrZero(contributoDipendente2) && ente.NumeroImponibile2 != null && ente.NumeroImponibile2 != 0)
                entiAppoggio.NumeroImponibile2 = (Byte)ente.NumeroImponibile2;
            decimal? contributoAzienda = 0;
            contributoAzienda = FunzioniNumeriche.AggiungiValore(contributoAzienda, entiAppoggio.ContributoAzienda1);
            contributoAzienda = FunzioniNumeriche.AggiungiValore(contributoAzienda, entiAppoggio.ContributoAzienda2);
            // Base number 3 with a CodiceDma or an ENPALS qualification marks slot 3 of
            // swritenuteelam.
            if (ente.NumeroImponibile1 == 3)
            {
                if (!String.IsNullOrEmpty(ente.CodiceDma) || !String.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEnpals))
                    appoggio.swritenuteelam[3] = true;
            }
            // This overwrites the shared base slot with the capped value, so later bodies that
            // read the same NumeroImponibile1 see the capped base, not the original one.
            appoggio.imponibilisociali[1, ente.NumeroImponibile1] = (decimal)entiAppoggio.Imponibile1;
            if (entiAppoggio.ContributoDipendente1 != null && ente.swEsclusioneImponibileFiscale != true)
                appoggio.ritenutprinevani[1, ente.NumeroImponibile1] = (decimal)entiAppoggio.ContributoDipendente1;
            if (entiAppoggio.ContributoDipendente2 != null && ente.NumeroImponibile2 != null && ente.swEsclusioneImponibileFiscale != true)
            {
                appoggio.imponibilisociali[1, (int)ente.NumeroImponibile2] = (decimal)entiAppoggio.Imponibile2;
                appoggio.ritenutprinevani[1, (int)ente.NumeroImponibile2] = (decimal)entiAppoggio.ContributoDipendente2;
            }
            // The solidarity levy is 10% of the total employer share, added to the payslip footer.
            // Example: 250.00 gives 25.00.
            if (ente.swSoggettaSolidarieta == true && !FunzioniNumeriche.IsNullOrZero(contributoAzienda))
            {
                if (CedolinoCorrente.Piede.ContributoSolidarieta == null)
                    CedolinoCorrente.Piede.ContributoSolidarieta = 0;
                CedolinoCorrente.Piede.ContributoSolidarieta = CedolinoCorrente.Piede.ContributoSolidarieta + Math.Round(((decimal)contributoAzienda * 10) / 100, 2);
            }
            if (ente.swEnteAssistenziale == true)
            {
                // The welfare amount is the sum of the employer and employee shares, minus any
                // relief. The third shares and the reliefs are never set here, so they only count
                // if the object already holds them.
                decimal importoCtrAssistenziale = 0;
                if (entiAppoggio.ContributoAzienda1 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoAzienda1;
                if (entiAppoggio.ContributoAzienda2 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoAzienda2;
                if (entiAppoggio.ContributoAzienda3 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoAzienda3;
                if (entiAppoggio.ContributoDipendente1 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoDipendente1;
                if (entiAppoggio.ContributoDipendente2 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoDipendente2;
                if (entiAppoggio.ContributoDipendente3 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoDipendente3;
                //Prima di aggiungerle bisogna detrarre tutto il resto, perchè inizialmente i contributi possono essere messi
                //anche come spesa del datore, quindi tutto indetraibile, e solo dopo averlo tolto da li spostarlo qui
                if (entiAppoggio.Agevolazione1 != null)
                    importoCtrAssistenziale -= (decimal)entiAppoggio.Agevolazione1;
                if (entiAppoggio.Agevolazione2 != null)
                    importoCtrAssistenziale -= (decimal)entiAppoggio.Agevolazione2;
                //Metto un controllo sul tetto dei contributi assistenziali quindi se supera il tetto tolgo alla fonte
                decimal importoStorico = DatoStorico(StoricoCedoliniFiscale, "ContributoAssistenziale") + FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.ContributoAssistenziale);
                // Checks against the yearly cap: amounts from earlier fiscal payslips plus the
                // footer so far, plus this line. Any part over the cap goes back into the taxable
                // base. Example: cap 3615.20, stored 3500, this line 200 means 84.80 becomes
                // taxable and 115.20 stays deductible.
                if (importoCtrAssistenziale + importoStorico > DatiVigenti.MassimaleContributiAssistenziali)
                {
                    // This shows a modal message, so the calculation waits for the user on every
                    // line that goes over the cap.
                    MessageBox.Show("Superamento tetto annuale oneri deducibili per contributi assistenziali!");
                    //Se ho già raggiunto e superato il tetto tolgo tutto da tassare
                    if (importoStorico >= DatiVigenti.MassimaleContributiAssistenziali)
                    {
                        appoggio.imponibilifiscali[1] += importoCtrAssistenziale;
                        importoCtrAssistenziale = 0;
                    }
                    else
                    {
                        decimal importoRest = DatiVigenti.MassimaleContributiAssistenziali - importoStorico;
                        appoggio.imponibilifiscali[1] += importoCtrAssistenziale - importoRest;
                        importoCtrAssistenziale = importoRest;
                    }
                }
                if (CedolinoCorrente.Piede.ContributoAssistenziale == null)
                    CedolinoCorrente.Piede.ContributoAssistenziale = 0;
                CedolinoCorrente.Piede.ContributoAssistenziale = CedolinoCorrente.Piede.ContributoAssistenziale + importoCtrAssistenziale;
            }
            // The line is added even when all bridator amounts are zero or null.
            CedolinoCorrente.Enti.Add(entiAppoggio);
        }
    }
}
