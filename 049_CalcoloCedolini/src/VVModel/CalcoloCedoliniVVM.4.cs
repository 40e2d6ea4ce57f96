using LibreriaPaghe.DataAccess;
using System;
using System.Linq;
using Controlli;
using System.Windows;
using System.Collections.ObjectModel;
using System.ComponentModel;
using CalcoloCedolini.BusinessLogic;
using CedolinoAziendale.Model;
using Libreria;
using Spese;
using LibreriaPaghe.CalcolaMinimi.Model;
using Microsoft.Win32;
using CalcoloCedolini.Funzioni;
using static Libreria.FunzioniNumeriche;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {

        public void ImpostaDatiDipendente()
        {
            // Contributions with an IVS rate below this threshold, together with one of the listed
            // Uniemens worker types, are treated as ENPALS entertainment workers.
            int valoreContributo = 30;
            int contributoMinimo = 3;

            DipendenteCorrente.EntePrevidenziale = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoPosizione == "P");
            DipendenteCorrente.EnteEdile = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.IdCasseEdili != null);
            DipendenteCorrente.swDipendenteENPALS = false;

            if (DipendenteCorrente.Qualifica.Contributi !=null && DipendenteCorrente.Qualifica.Contributi.CtrIvs < valoreContributo)
                switch (DipendenteCorrente.RapportoLavoro.TipoLavoratoreUniemens)
                {
                    case "SC":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "C3";
                        break;
                    case "SY":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "Y3";
                        break;
                    case "SR":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "R3";
                        break;
                    case "SX":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "X3";
                        break;
                    case "ST":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "T";
                        break;
                    case "SZ":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "Z";
                        break;
                    case "SI":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "C3";
                        break;
                }
            // Any ENPALS code at all sets the ENPALS flag, including a code already on the
            // qualification before this method ran.
            if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEnpals))
                DipendenteCorrente.swDipendenteENPALS = true;

            //Costruisco la Variabile Contratto Giornaliero e Mensile e Oraria
            //Se è un part-time Verticale Misto memorizzo la percentuale
            DipendenteCorrente.swPercentualeParttimeVerticaleMisto = false;
            if (AttivitaCorrente.TipoPaghe != "P")
            {

                DateTime dataPrimoGiorno;
                DateTime dataUltimoGiorno;
                Libreria.InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out dataPrimoGiorno, out dataUltimoGiorno);
                DipendenteCorrente.OreContrattuali = DipendenteCorrente.Contratto.DivisoreOrario == null ? 0 : DipendenteCorrente.Contratto.DivisoreOrario.Value;
                // A non-zero override of contractual hours on the employment variant replaces the
                // contract's hourly divisor.
                if (DipendenteCorrente.Rapportolavorovarianti.OreContrattuali != null && (int?)DipendenteCorrente.Rapportolavorovarianti.OreContrattuali != 0)
                    DipendenteCorrente.OreContrattuali = (decimal)DipendenteCorrente.Rapportolavorovarianti.OreContrattuali;

                DipendenteCorrente.OreSettimanali = DipendenteCorrente.Rapportolavorovarianti.OreSettimanali == null ? 0 : DipendenteCorrente.Rapportolavorovarianti.OreSettimanali.Value;
                //Calcolo le ore settimanali effettive
                DipendenteCorrente.OreSettimanaliEffettive = DipendenteCorrente.OreSettimanali;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OrePartTime))
                {
                    // The part-time share is the part-time hours as a percentage of the full
                    // weekly hours, rounded to two places; 20 of 40 gives 50.00. OreSettimanali
                    // must be non-zero here, or the division throws.
                    DipendenteCorrente.PercentualePartTime = Math.Round(DipendenteCorrente.Rapportolavorovarianti.OrePartTime.Value * 100 / DipendenteCorrente.OreSettimanali, 2);
                    if (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens) && DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens != "P")
                        DipendenteCorrente.swPercentualeParttimeVerticaleMisto = true;
                    DipendenteCorrente.OreSettimanaliEffettive = DipendenteCorrente.Rapportolavorovarianti.OrePartTime.Value;
                    // For a payslip that already exists and is not horizontal part-time ("P"), the
                    // percentage saved on the payslip takes precedence over the computed one, so
                    // an earlier user override survives a recalculation. The .Value access assumes
                    // the saved percentage is not null.
                    if (CedolinoCorrente.Id != 0)
                    {
                        if (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens) && DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens != "P")
                            DipendenteCorrente.PercentualePartTime = CedolinoCorrente.PercentualePartTime.Value;
                    }
                }
                else
                {
                    DipendenteCorrente.PercentualePartTime = 100;
                }

                if (CedolinitipiCorrente.Tipo == "O")
                {
                    DateTime dataScorsa;
                    DipendenteCorrente.OreRetribuibiliMese = 0;
                    DipendenteCorrente.GiorniRetribuibiliMese = 0;
                    DipendenteCorrente.GiorniLavorabiliMese = 0;
                    // Every day of the month is walked through. Days with scheduled hours count as
                    // both workable and payable days, and their hours add up to the payable hours.
                    for (dataScorsa = dataPrimoGiorno; dataScorsa <= dataUltimoGiorno; dataScorsa = dataScorsa.AddDays(1))
                    {
                        var oreScorse = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataScorsa);
                        DipendenteCorrente.OreRetribuibiliMese += oreScorse;
                        if (oreScorse != 0)
                        {
                            DipendenteCorrente.GiorniLavorabiliMese++;
                            DipendenteCorrente.GiorniRetribuibiliMese++;
                        }
                    }
                    // With an offset calendar, payable hours and days are recounted over the
                    // previous month, from bridator first day to bridator last. Workable days keep the
                    // current month's count.
                    if (CedolinitipiCorrente.swCalendarioSfasato == true)
                    {
                        dataScorsa = dataPrimoGiorno.AddMonths(-1);
                        DateTime dataFine = dataScorsa.AddMonths(1);
                        dataUltimoGiorno = dataFine.AddDays(-1);
                        DipendenteCorrente.OreRetribuibiliMese = 0;
                        DipendenteCorrente.GiorniRetribuibiliMese = 0;
                        for (; dataScorsa <= dataUltimoGiorno; dataScorsa = dataScorsa.AddDays(1))
                        {
                            var oreScorse = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataScorsa);
                            DipendenteCorrente.OreRetribuibiliMese += oreScorse;
                            if (oreScorse != 0)
                                DipendenteCorrente.GiorniRetribuibiliMese++;
                        }
                    }

                    DipendenteCorrente.CoefficienteMensilizzazioneGiorni = 1;
                    if (DipendenteCorrente.Contratto.DivisoreGiornaliero != null && DipendenteCorrente.GiorniRetribuibiliMese != 0)
                        DipendenteCorrente.CoefficienteMensilizzazioneGiorni = DipendenteCorrente.Contratto.DivisoreGiornaliero.Value / DipendenteCorrente.GiorniRetribuibiliMese;

                    DipendenteCorrente.CoefficienteMensilizzazioneOre = 1;
                    if (DipendenteCorrente.Contratto.DivisoreOrario != null && DipendenteCorrente.OreRetribuibiliMese != 0)
                        DipendenteCorrente.CoefficienteMensilizzazioneOre = DipendenteCorrente.OreContrattuali * DipendenteCorrente.PercentualePartTime / 100 / DipendenteCorrente.OreRetribuibiliMese;

                    MeseCalendario = MeseCorrente;
                    AnnoCalendario = AnnoCorrente;
                    if (CedolinitipiCorrente.swCalendarioSfasato == true)
                        if (CedolinitipiCorrente.swCalendarioSfasato == true)
                        {
                            // The calendar month steps back one month for offset calendars,
                            // wrapping January to December of the previous year. These values feed
                            // the second set of minimums (MinimiMP) and the minimum-wage day
                            // checks further down.
                            if (MeseCalendario == 1)
                            {
                                AnnoCalendario--;
                                MeseCalendario = 12;
                            }
                            else
                                MeseCalendario--;
                        }
                }
            }

            int? idProvinciaInVigore = AttivitaCorrente.ProvinciaSede;

            // A building-workers' fund that has a province overrides the company's head-office
            // province when looking up minimums.
            if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
                idProvinciaInVigore = DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia;

            if (AttivitaCorrente.TipoPaghe == "P")
                DipendenteCorrente.Minimi = LibreriaPaghe.CalcolaMinimi.CalcolaMinimi.CalcolaMinimiCollaboratori(DipendenteCorrente.IdRapportolavoroVarianti);
            else
            {
                DipendenteCorrente.Minimi = LibreriaPaghe.CalcolaMinimi.CalcolaMinimi.Calcola(DipendenteCorrente.IdRapportolavoroVarianti, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.Minimi, AnnoCorrente, MeseCorrente, idProvinciaInVigore);
                // A superminimo that can be absorbed triggers bridator own check. This must happen
                // after Minimi is loaded and before the Buffer copy further down reads the values.
                if (DipendenteCorrente.Minimi.ElementiRetributivi.FirstOrDefault(x => x.swAssorbibile) != null)
                    ControlloSuperminimoAssorbibile(idProvinciaInVigore);
                if (CedolinitipiCorrente.swCalendarioSfasato == true)
                {
                    int idVarCalendario = provider.CercaIdVarianteDipendenteMP(DipendenteCorrente.IdRapportoLavoro, MeseCalendario, AnnoCalendario);
                    DipendenteCorrente.MinimiMP = LibreriaPaghe.CalcolaMinimi.CalcolaMinimi.Calcola(idVarCalendario, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.Minimi, AnnoCalendario, MeseCalendario, idProvinciaInVigore);
                }
                    
            }

            //Controllo le percentuali parttime verticale misto
            if (DipendenteCorrente.swPercentualeParttimeVerticaleMisto)
            {
                decimal oreTotaliSettimanali =
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreDomenica) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreLunedi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreMartedi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreMercoledi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreGiovedi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreVenerdi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreSabato);

                // Total weekly hours from the per-day schedule are compared with the contractual
                // weekly hours. For example, 24 scheduled hours against 40 gives 60.00 percent. A
                // zero OreSettimanali here would throw a divide-by-zero.
                decimal percentualeCorrente = Math.Round(oreTotaliSettimanali * 100 / DipendenteCorrente.OreSettimanali, 2);
                if (percentualeCorrente != ToDecimal(CedolinoCorrente.PercentualePartTime))
                {
                    // The user decides whether the recomputed percentage replaces the one stored
                    // on the payslip. The default answer is No, which keeps the stored value and
                    // leaves the minimums unscaled.
                    if (MessageBox.Show("Vuoi cambiare la percentuale part-time?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    {
                        CedolinoCorrente.PercentualePartTime = percentualeCorrente;
                        // The rateo, monthly and daily minimums are rescaled from the old
                        // part-time percentage to the new one. The division must use the old
                        // percentage, so PercentualePartTime is overwritten only after these three
                        // lines. For example, 1200.00 at 50 percent moved to 60 percent gives 1200
                        // / 50 * 60 = 1440.00.
                        DipendenteCorrente.Minimi.RetribuzioneRateo = Math.Round(DipendenteCorrente.Minimi.RetribuzioneRateo / (decimal)DipendenteCorrente.PercentualePartTime * percentualeCorrente, 2);
                        DipendenteCorrente.Minimi.RetribuzioneMensile = Math.Round(DipendenteCorrente.Minimi.RetribuzioneMensile / (decimal)DipendenteCorrente.PercentualePartTime * percentualeCorrente, 2);
                        DipendenteCorrente.Minimi.RetribuzioneGiornaliera = Math.Round(DipendenteCorrente.Minimi.RetribuzioneGiornaliera / (decimal)DipendenteCorrente.PercentualePartTime * percentualeCorrente, 2);
                        DipendenteCorrente.PercentualePartTime = percentualeCorrente;
                    }
                }
            }

            // Calcola contributi previdenziali
            Model.Aziendeenti enti = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoEnte == 1215);
            decimal contributoFondoSol = 0m;

            string codiceSettore = DipendenteCorrente.Contratto.Settore.Tipo;
            string qualifica = DipendenteCorrente.Qualifica.QualificaAssicurativa;
            bool swIscrittoApprendistato = false;
            // Apprentices count as enrolled for CIG purposes only with qualification 5, W or R and
            // either apprenticeship type B or Uniemens worker type PB.
            if ((qualifica == "5" || qualifica == "W" || qualifica == "R") && (DipendenteCorrente.Rapportolavorovarianti.TipoApprendistato == "B" || DipendenteCorrente.RapportoLavoro.TipoLavoratoreUniemens == "PB"))
                swIscrittoApprendistato = true;

            // The three CIG coefficients take the share left after the apprentice contribution and
            // apply 80, 60 or 70 percent to it, divided by 10000 to turn two percentages into a
            // factor. With an apprentice contribution of 10, CoefficienteCig is 90 * 80 / 10000 =
            // 0.72.
            DipendenteCorrente.CoefficienteCig = ((decimal)100 - DatiVigenti.ContributoApprendista) * 80 / 10000;
            DipendenteCorrente.CoefficienteCig60 = ((decimal)100 - DatiVigenti.ContributoApprendista) * 60 / 10000;
            DipendenteCorrente.CoefficienteCig70 = ((decimal)100 - DatiVigenti.ContributoApprendista) * 70 / 10000;
            // The whole contribution-rate block runs only when the company has an entity of type
            // 1215 and the contribution type is not 19 or 29. Otherwise the rates keep their
            // stored values and CtrTotale is not recomputed.
            if (enti != null && DipendenteCorrente.Qualifica.TipoContribuzione != "19" && DipendenteCorrente.Qualifica.TipoContribuzione != "29")
            {
                // ForzaSemestrePrecedente holds the headcount threshold value compared against 15
                // and 50 below. It is ignored for collaborators' payroll (TipoPaghe "P").
                if (enti.ForzaSemestrePrecedente != null && AttivitaCorrente.TipoPaghe != "P")
                    contributoFondoSol = enti.ForzaSemestrePrecedente.Value;
                // These additions and reductions change the shared Qualifica.Contributi object in
                // place. Running the method twice on the same loaded object would apply them
                // twice.
                if ((enti.swCtrMalattiaAggiuntivi == true) && (DipendenteCorrente.Contratto.Settore.Contributi.CtrMalattiaAggiuntivo != null))
                    DipendenteCorrente.Qualifica.Contributi.CtrMalattia = DipendenteCorrente.Qualifica.Contributi.CtrMalattia + DipendenteCorrente.Contratto.Settore.Contributi.CtrMalattiaAggiuntivo;
                if ((enti.swRiduzioneIscrittiIvs == true) && (DipendenteCorrente.Contratto.Settore.Contributi.RiduzioneCuaf != null))
                    DipendenteCorrente.Qualifica.Contributi.CtrCuaf = DipendenteCorrente.Qualifica.Contributi.CtrCuaf - DipendenteCorrente.Contratto.Settore.Contributi.RiduzioneCuaf;
                bool swDitteDiSosteniamo = false;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero<int?>(enti.IdFondoSolidarietaINPS))
                    if (((codiceSettore != "AC") && (contributoFondoSol > 15)) || ((codiceSettore == "AC") && (contributoFondoSol > 15)))
                    {
                        // From July 2022 on, firms with a solidarity fund and a value above 15
                        // also pay the extraordinary CIG contribution.
                        swDitteDiSosteniamo = AnnoCorrente > 2022 || (AnnoCorrente == 2022 && MeseCorrente >= 7);
                    }

                // Firms flagged for CIGS payment are brought into the same treatment from July
                // 2022 on, whatever their fund or size.
                if (enti.swVersamentoCIGS == true && (AnnoCorrente > 2022 || (AnnoCorrente == 2022 && MeseCorrente >= 7)))
                    swDitteDiSosteniamo = true;

                // The IVS worker rate is taken before the CIG surcharges below are added to
                // CtrLavoratore, so it keeps the base worker rate.
                if (DipendenteCorrente.Qualifica != null && DipendenteCorrente.Qualifica.Contributi != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrIvsLavoratore = DipendenteCorrente.Qualifica.Contributi.CtrLavoratore;
                if (DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria != null && DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria != 0 && (enti.IdFondoSolidarietaINPS != 5 || enti.IdFondoSolidarietaINPS == null))
                {
                    if ((codiceSettore == "AC" && contributoFondoSol > 15) || ((enti.IdFondoSolidarietaINPS == null || enti.IdFondoSolidarietaINPS == 0) && codiceSettore != "AC" && contributoFondoSol > 15) || swDitteDiSosteniamo)
                    {
                        // In 2022 a stored extraordinary CIG rate of 0.9 is replaced by 0.27 for
                        // the employer and 0.09 for the worker. This writes into the sector's
                        // shared contribution record.
                        if (swDitteDiSosteniamo == true && AnnoCorrente == 2022 && DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria == (decimal)0.9)
                        {
                            DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria = (decimal)0.27;
                            DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinariaDipendente = (decimal)0.09;
                        }
                        // Apprentices (including R and W) start excluded. The two following checks
                        // bring them back in by year, sector and size, then qualifications 3 and 9
                        // and a zero worker rate exclude again. Later checks override earlier
                        // ones, so their order matters.
                        bool swSommaCTR_CIG_STRAORD = true;
                        if (LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "R" || qualifica == "W")
                            swSommaCTR_CIG_STRAORD = false;
                        if ((AnnoCorrente >= 2016 && ((LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "W" || qualifica == "R")) && swIscrittoApprendistato == true && (codiceSettore == "AC" && contributoFondoSol > (decimal)50)) || (codiceSettore != "AC" && contributoFondoSol > 15))
                            swSommaCTR_CIG_STRAORD = true;
                        if ((AnnoCorrente >= 2022 && (LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "W" || qualifica == "R") && codiceSettore == "AC" && contributoFondoSol > 50) || (codiceSettore != "AC" && contributoFondoSol > 15))
                            swSommaCTR_CIG_STRAORD = true;
                        if (qualifica == "3" || qualifica == "9")
                            swSommaCTR_CIG_STRAORD = false;
                        if (Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore))
                            swSommaCTR_CIG_STRAORD = false;
                        if (swSommaCTR_CIG_STRAORD)
                        {
                            DipendenteCorrente.Qualifica.Contributi.CtrLavoratore = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore, DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinariaDipendente);
                            DipendenteCorrente.Qualifica.Contributi.CtrCig = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig, DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria);
                        }
                    }
                }

                if (DipendenteCorrente.Contratto.Settore.Contributi.CtrCigOrdinariaAggiuntiva != null)
                {
                    // The additional ordinary CIG applies only to sectors IG, IE and IL above 50.
                    // It is added only while CtrCig is still below the minimum of 3.
                    bool swCtrCIG_AGG = (contributoFondoSol > 50 && (codiceSettore == "IG" || codiceSettore == "IE" || codiceSettore == "IL")) ? true : false;
                    if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore == 0)
                        swCtrCIG_AGG = false;
                    if (AnnoCorrente < 2022)
                    {
                        if ((AnnoCorrente < 2016 || !swIscrittoApprendistato) && ((LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "W") || qualifica == "R"))
                            swCtrCIG_AGG = false;
                    }
                    if (qualifica == "3" || qualifica == "9")
                        swCtrCIG_AGG = false;
                    if (swCtrCIG_AGG && DipendenteCorrente.Qualifica.Contributi.CtrCig < contributoMinimo)
                        DipendenteCorrente.Qualifica.Contributi.CtrCig = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig, DipendenteCorrente.Contratto.Settore.Contributi.CtrCigOrdinariaAggiuntiva);
                }

                // Before 2016 apprentices have no CIG rate at all. Between 2016 and 2021 only
                // non-enrolled apprentices lose it. Null here, not zero, so the totals below skip
                // it.
                if (AnnoCorrente < 2016 && ((LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "W") || qualifica == "R"))
                    DipendenteCorrente.Qualifica.Contributi.CtrCig = null;
                if (AnnoCorrente >= 2016 && AnnoCorrente < 2022 && LibreriaPaghe.Varie.swApprendista(qualifica) && swIscrittoApprendistato == false)
                    DipendenteCorrente.Qualifica.Contributi.CtrCig = null;

                codiceSettore = DipendenteCorrente.Contratto.Settore.Tipo;
                // The mobility contribution is added to CtrCig, not to a separate rate. The size
                // threshold is 50 for sector AC and 15 for all others.
                if (DipendenteCorrente.Contratto.Settore.Contributi.CtrMobilita != null)
                    if ((codiceSettore == "AC" && contributoFondoSol > 50) || (codiceSettore != "AC" && contributoFondoSol > 15))
                        if ((qualifica == "3" || qualifica == "9" || !LibreriaPaghe.Varie.swApprendista(qualifica)) && DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != 0)
                            DipendenteCorrente.Qualifica.Contributi.CtrCig = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig, DipendenteCorrente.Contratto.Settore.Contributi.CtrMobilita);

                if (DipendenteCorrente.Qualifica.swVersamentoMarche == true && AttivitaCorrente.TipoPaghe != "P" && AttivitaCorrente.TipoPaghe != "D")
                {
                    // The Marche contribution defaults to 10. For apprentices with a relief type
                    // it is then lowered by months of apprenticeship, counting the months between
                    // hiring and the current month plus any earlier apprenticeship months.
                    DipendenteCorrente.Qualifica.Contributi.CtrMarche = 10;
                    DipendenteCorrente.TipoAlqApprendista = "0";
                    if (AnnoCorrente <= 2012)
                    {
                        if ((DipendenteCorrente.Rapportolavorovarianti.swRiduzioneApprendista == true) || !string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato))
                        {
                            // Months are counted by calendar month, ignoring the day. Hiring in
                            // March with a current month of May in the same year gives 2.
                            int mesiApprendForecast = MeseCorrente - DipendenteCorrente.DataAssunzione.Month + (AnnoCorrente - DipendenteCorrente.DataAssunzione.Year) * 12;
                            if (DipendenteCorrente.Rapportolavorovarianti.MesiApprendistatoPrecedenti != null)
                                mesiApprendForecast += DipendenteCorrente.Rapportolavorovarianti.MesiApprendistatoPrecedenti.Value;
                            if (DipendenteCorrente.Rapportolavorovarianti.TipoApprendistato == "J" || DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato == "J6")
                            {
                                if (mesiApprendForecast <= 36)
                                {
                                    DipendenteCorrente.TipoAlqApprendista = "6";
                                    DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                }
                            }
                            else
                            {
                                // The 24-month test runs first and the 12-month test second, so
                                // the narrower band wins. At 10 months the result is type 1 at
                                // 1.5.
                                if (mesiApprendForecast <= 24)
                                {
                                    DipendenteCorrente.TipoAlqApprendista = "2";
                                    DipendenteCorrente.Qualifica.Contributi.CtrMarche = 3;
                                }
                                if (mesiApprendForecast <= 12)
                                {
                                    DipendenteCorrente.TipoAlqApprendista = "1";
                                    DipendenteCorrente.Qualifica.Contributi.CtrMarche = (decimal)1.5;
                                }
                            }
                        }
                    }
                    else
                    {
                        if (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato))
                        {
                            int mesiApprendConfigurati = MeseCorrente - DipendenteCorrente.DataAssunzione.Month + (AnnoCorrente - DipendenteCorrente.DataAssunzione.Year) * 12;
                            if (DipendenteCorrente.Rapportolavorovarianti.MesiApprendistatoPrecedenti != null)
                                mesiApprendConfigurati += DipendenteCorrente.Rapportolavorovarianti.MesiApprendistatoPrecedenti.Value;
                            switch (DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato)
                            {
                                case "J0":
                                case "Z0":
                                    if (mesiApprendConfigurati <= 24)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "2";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 3;
                                    }
                                    if (mesiApprendConfigurati <= 12)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "1";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = (decimal)1.5;
                                    }
                                    break;
                                // This J6 case applies only to type A apprentices hired in 2020 or
                                // 2021. It must stay above the general J6 case, which would
                                // otherwise catch them first. Within it the 36, 24 and 12-month
                                // bands are tested widest first, so the last match sets the type.
                                case "J6" when (DipendenteCorrente.Rapportolavorovarianti.TipoApprendistato == "A") && (DipendenteCorrente.DataAssunzione.Year >= 2020) && (DipendenteCorrente.DataAssunzione.Year <= 2021):
                                    if (mesiApprendConfigurati <= 36)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "C";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                        DipendenteCorrente.Qualifica.Contributi.CtrDs = 0;
                                    }
                                    if (mesiApprendConfigurati <= 24)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "B";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                        DipendenteCorrente.Qualifica.Contributi.CtrDs = 0;
                                    }
                                    if (mesiApprendConfigurati <= 12)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "A";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                        DipendenteCorrente.Qualifica.Contributi.CtrDs = 0;
                                    }
                                    break;
                                case "J6":
                                    if (mesiApprendConfigurati <= 36)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "8";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                    }
                                    if (mesiApprendConfigurati <= 24)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "7";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                    }
                                    if (mesiApprendConfigurati <= 12)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "6";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                    }
                                    break;
                                case "J3":
                                case "J4":
                                    if (mesiApprendConfigurati <= 18)
                                    {
                                        // For J3 and J4 the type is the second character of the
                                        // relief code, "3" or "4", and the Marche rate is left
                                        // unchanged.
                                        DipendenteCorrente.TipoAlqApprendista = DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato.Substring(1, 1);
                                    }
                                    break;
                                case "J9":

                                    if (DipendenteCorrente.Rapportolavorovarianti.TipoApprendistato == "A")
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "9";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 5;
                                        DipendenteCorrente.Qualifica.Contributi.CtrDs = 0;
                                    }
                                    break;
                            }
                        }
                    }
                }

                // The additional ASpI rate is added only for fixed-term workers, where the rapport
                // has a planned end or a Unilav type of A.02.00. A.02.01, non-"S" seasonal types
                // and apprentices are excluded, and type G seasonal workers hired from 2016 on are
                // included again. The last matching rule wins.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Contratto.Settore.Contributi.CtrAddizionaleAspi) && !Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.Contributi.CtrDs))
                {
                    bool swSommaAspi = false;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                        swSommaAspi = true;

                    if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.00")
                        swSommaAspi = true;
                    if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.01")
                        swSommaAspi = false;
                    if (!string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali) && DipendenteCorrente.RapportoLavoro.TipoStagionali != "S")
                        swSommaAspi = false;
                    if ((DipendenteCorrente.RapportoLavoro.TipoStagionali == "G") && (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year >= 2016))
                        swSommaAspi = true;
                    if (LibreriaPaghe.Varie.swApprendista(qualifica))
                        swSommaAspi = false;
                    // Type G and X seasonal workers hired from 2020 on are exempt from September
                    // 2020 onward.
                    if (swSommaAspi)
                        if ((DipendenteCorrente.RapportoLavoro.TipoStagionali == "G" || DipendenteCorrente.RapportoLavoro.TipoStagionali == "X") && (DipendenteCorrente.DataAssunzione.Year >= 2020) && (AnnoCorrente > 2020 || (AnnoCorrente == 2020 && MeseCorrente >= 9)))
                            swSommaAspi = false;

                    if (swSommaAspi && DipendenteCorrente.Qualifica.Contributi.CtrDs > 0)
                        DipendenteCorrente.Qualifica.Contributi.CtrDs = DipendenteCorrente.Qualifica.Contributi.CtrDs + (decimal)DipendenteCorrente.Contratto.Settore.Contributi.CtrAddizionaleAspi;
                }

                // From October 2014 to 2015, a firm with a solidarity fund, no CIG rate and a
                // value above 15 gets a flat 0.5 CIG rate and 0.17 more on the worker rate.
                if ((Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.Contributi.CtrCig) && (AnnoCorrente > 2014 || (AnnoCorrente == 2014 && MeseCorrente >= 10))))
                {
                    if (AnnoCorrente <= 2015)
                    {
                        if ((!Libreria.FunzioniNumeriche.IsNullOrZero(enti.IdFondoSolidarietaINPS) && (DipendenteCorrente.Qualifica.QualificaAssicurativa != "3" && DipendenteCorrente.Qualifica.QualificaAssicurativa != "9") && enti.ForzaSemestrePrecedente > 15) && AttivitaCorrente.TipoPaghe != "P")
                        {
                            DipendenteCorrente.Qualifica.Contributi.CtrCig = (decimal)0.5;
                            DipendenteCorrente.Qualifica.Contributi.CtrLavoratore = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore, (decimal)0.17);
                        }
                    }
                }

                DateTime dataIni = new DateTime(AnnoCorrente, MeseCorrente, 1);

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(enti.IdFondoSolidarietaINPS) || (Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.Contributi.CtrCig) && AnnoCorrente >= 2016) || swDitteDiSosteniamo)
                {
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(enti.IdFondoSolidarietaINPS) && DipendenteCorrente.Qualifica.QualificaAssicurativa != "3" && DipendenteCorrente.Qualifica.QualificaAssicurativa != "9" && !Libreria.FunzioniNumeriche.IsNullOrZero(enti.ForzaSemestrePrecedente) && AttivitaCorrente.TipoPaghe != "P")
                    {
                        // For funds 4 and 5, fixed-term rapports pay no fund contribution.
                        bool swFondoSolidarieta = true;
                        if (enti.IdFondoSolidarietaINPS == 4 || enti.IdFondoSolidarietaINPS == 5)
                        {
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                                swFondoSolidarieta = false;
                        }
                        if (swFondoSolidarieta)
                        {
                            // ContributoFondo with kind 1 gives the employer rate added to CIG,
                            // and kind 3 gives the worker rate added to CtrLavoratore.
                            DipendenteCorrente.Qualifica.Contributi.CtrCig = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig, LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(DipendenteCorrente.Qualifica.Id, dataIni, enti.ForzaSemestrePrecedente, swIscrittoApprendistato, enti.IdFondoSolidarietaINPS, enti.CodAutorizzazione, 1));
                            DipendenteCorrente.Qualifica.Contributi.CtrLavoratore = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore, LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(DipendenteCorrente.Qualifica.Id, dataIni, enti.ForzaSemestrePrecedente, swIscrittoApprendistato, enti.IdFondoSolidarietaINPS, enti.CodAutorizzazione, 3));
                            // The only path here has already excluded fund 5 fixed-term rapports
                            // through swFondoSolidarieta.
                            if (enti.IdFondoSolidarietaINPS == 5 && !Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                            {
                                DipendenteCorrente.Qualifica.Contributi.CtrCig = DipendenteCorrente.Qualifica.Contributi.CtrCig - (decimal)0.8;
                                DipendenteCorrente.Qualifica.Contributi.CtrLavoratore = DipendenteCorrente.Qualifica.Contributi.CtrLavoratore - (decimal)0.27;
                            }
                        }
                    }
                }

                // The total is rebuilt from scratch every time, and null components are skipped.
                // Marche is added only after the reductions, so it is never reduced.
                DipendenteCorrente.Qualifica.Contributi.CtrTotale = (decimal)0;
                if (DipendenteCorrente.Qualifica.Contributi.CtrIvs != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrIvs;
                if (DipendenteCorrente.Qualifica.Contributi.CtrDs != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrDs;
                if (DipendenteCorrente.Qualifica.Contributi.CtrTfr != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrTfr;
                if (DipendenteCorrente.Qualifica.Contributi.CtrCuaf != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrCuaf;
                if (DipendenteCorrente.Qualifica.Contributi.CtrCig != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrCig;
                if (DipendenteCorrente.Qualifica.Contributi.CtrMalattia != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrMalattia;
                if (DipendenteCorrente.Qualifica.Contributi.CtrMaternita != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrMaternita;

                // The overall rate also includes the two extra rates. It is taken before any
                // reduction below, so it stays unreduced.
                DipendenteCorrente.Qualifica.Contributi.CtrComplessivo = DipendenteCorrente.Qualifica.Contributi.CtrTotale;
                if (DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo1 != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrComplessivo += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo1;
                if (DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo2 != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrComplessivo += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo2;

                // Calcola riduzione
                if ((DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != null) && (DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != 0))
                {
                    switch (DipendenteCorrente.Qualifica.CodiceEsenzioneInps)
                    {
                        case "L707":
                        case "L710":
                        case "L713":
                        case "H100":
                        case "H101":
                        case "S189":
                            // For these codes the reduction is the exemption percentage itself,
                            // left in AliquotaRiduzione, and the total is not changed here.
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = (decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps;
                            break;
                        case "R830":
                        case "R790":
                        case "R800":
                        case "R810":
                        case "C925":
                        case "R900":
                            // For these codes the reduction is a share of the whole total. With a
                            // total of 30.00 and 50 percent it is 15.00.
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round(DipendenteCorrente.Qualifica.Contributi.CtrTotale * (decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps / 100, 2);
                            break;
                        case "L196":
                        case "L194":
                            if (DipendenteCorrente.Qualifica.TipoContribuzione == "55")
                            {
                                // For contribution type 55 half of the employer share is removed
                                // from the total first, and the reduction is then computed on what
                                // remains.
                                Decimal arrotondato = Math.Round((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale) - ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore)) * 50 / 100, 2);
                                DipendenteCorrente.Qualifica.Contributi.CtrTotale -= arrotondato;
                            }
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale) - ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore)) * ToDecimal(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100, 2);
                            break;
                        default:
                            // By default the reduction is a share of the employer share net of the
                            // fund contribution. It is subtracted from the total straight away and
                            // then reset to 0. With total 30, worker 9, fund 0.3 and 100 percent,
                            // the total drops by 20.70.
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = (ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale) - ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore));
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione -= LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(DipendenteCorrente.Qualifica.Id, dataIni, enti.ForzaSemestrePrecedente, swIscrittoApprendistato, enti.IdFondoSolidarietaINPS, enti.CodAutorizzazione, 2);
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round(DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione * ToDecimal(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100, 2);
                            DipendenteCorrente.Qualifica.Contributi.CtrTotale -= DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione;
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = 0;
                            break;
                    }
                }

                if (!string.IsNullOrEmpty(enti.DATipoAgevolazione))
                {
                    decimal percentualeDA = 0;
                    if (enti.DATipoAgevolazione == "M") 
                        percentualeDA = 75;
                    if (enti.DATipoAgevolazione == "S") 
                        percentualeDA = 68;

                    if (percentualeDA != 0)
                    {
                        // For the DA relief types, M removes 75 percent and S removes 68 percent
                        // of the employer share less 0.30. With total 30 and worker 9 under M,
                        // that is 20.70 * 0.75 = 15.53.
                        DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale) - ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore) - (decimal)0.30) * percentualeDA / 100, 2);
                        // When the worker rate is above the total, the DA reduction is based on
                        // the total and the INPS exemption percentage instead.
                        if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore > DipendenteCorrente.Qualifica.Contributi.CtrTotale)
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round(((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale)) * ToDecimal(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100), 2);
                        // With code L196 the DA reduction stays in AliquotaRiduzione rather than
                        // being taken off the total.
                        if (DipendenteCorrente.Qualifica.CodiceEsenzioneInps != "L196")
                        {
                            if (DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione > 0)
                                DipendenteCorrente.Qualifica.Contributi.CtrTotale -= DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione;
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = 0;
                        }
                    }
                }
                DipendenteCorrente.Qualifica.Contributi.CtrTotale += DipendenteCorrente.Qualifica.Contributi.CtrMarche;

                // Buffer[116] is filled from 2021 on for every employee, and before 2021 only when
                // DipendenteInTRIE or DipendenteInACAS holds. Otherwise it keeps whatever value it
                // already had.
                if (!(AnnoCorrente < 2021 && !DipendenteInTRIE()) || DipendenteInACAS())
                {
                    // Buffer[116] starts from the employer's share of the total rate (total minus
                    // worker rate) less 0.50. For example, a total of 32.00 and a worker rate of
                    // 9.19 give 22.81 - 0.50 = 22.31.
                    DipendenteCorrente.Buffer[116] = Math.Round((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale)) - (ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore)), 2) - (decimal)0.50;
                    // The fund contribution from ContributoFondo with kind 2 is taken off the
                    // employer share here, in the same way the default reduction case removes it
                    // before applying the exemption.
                    DipendenteCorrente.Buffer[116] = DipendenteCorrente.Buffer[116] - LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(DipendenteCorrente.Qualifica.Id, dataIni, enti.ForzaSemestrePrecedente, swIscrittoApprendistato, enti.IdFondoSolidarietaINPS, enti.CodAutorizzazione, 2);
                    // A further 0.50 comes off unless the qualification is marked as exempt; a
                    // null flag counts as not exempt.
                    if (DipendenteCorrente.Qualifica.swEsenzioneFPTfr == null || DipendenteCorrente.Qualifica.swEsenzioneFPTfr == false)
                        DipendenteCorrente.Buffer[116] = DipendenteCorrente.Buffer[116] - (decimal)0.50;

                    if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEnpals))
                    {
                        // For ENPALS workers a fixed coefficient is added to Buffer[116], reduced
                        // by the INPS exemption percentage rounded to cents. With a 50 percent
                        // exemption, 23.81 - 11.91 = 11.90 is added.
                        decimal coefEnpals = (decimal)23.81;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps))
                            coefEnpals = coefEnpals - Libreria.FunzioniNumeriche.Arrotonda(coefEnpals * (decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps / 100, 2);
                        DipendenteCorrente.Buffer[116] += coefEnpals;
                    }
                }
            }

            // Buffer slots 1 to 10 and 13 to 19 receive Minimi.Valori 0 to 16 in order, with slots
            // 11 and 12 holding hours and the daily divisor. Valori needs at least 17 entries.
            DipendenteCorrente.Buffer[1] = DipendenteCorrente.Minimi.Valori[0];
            DipendenteCorrente.Buffer[2] = DipendenteCorrente.Minimi.Valori[1];
            DipendenteCorrente.Buffer[3] = DipendenteCorrente.Minimi.Valori[2];
            DipendenteCorrente.Buffer[4] = DipendenteCorrente.Minimi.Valori[3];
            DipendenteCorrente.Buffer[5] = DipendenteCorrente.Minimi.Valori[4];
            DipendenteCorrente.Buffer[6] = DipendenteCorrente.Minimi.Valori[5];
            DipendenteCorrente.Buffer[7] = DipendenteCorrente.Minimi.Valori[6];
            DipendenteCorrente.Buffer[8] = DipendenteCorrente.Minimi.Valori[7];
            DipendenteCorrente.Buffer[9] = DipendenteCorrente.Minimi.Valori[8];
            DipendenteCorrente.Buffer[10] = DipendenteCorrente.Minimi.Valori[9];
            DipendenteCorrente.Buffer[11] = DipendenteCorrente.OreContrattuali;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Contratto.DivisoreGiornaliero))
                DipendenteCorrente.Buffer[12] = DipendenteCorrente.Contratto.DivisoreGiornaliero.Value;
            DipendenteCorrente.Buffer[13] = DipendenteCorrente.Minimi.Valori[10];
            DipendenteCorrente.Buffer[14] = DipendenteCorrente.Minimi.Valori[11];
            DipendenteCorrente.Buffer[15] = DipendenteCorrente.Minimi.Valori[12];
            DipendenteCorrente.Buffer[16] = DipendenteCorrente.Minimi.Valori[13];
            DipendenteCorrente.Buffer[17] = DipendenteCorrente.Minimi.Valori[14];
            DipendenteCorrente.Buffer[18] = DipendenteCorrente.Minimi.Valori[15];
            DipendenteCorrente.Buffer[19] = DipendenteCorrente.Minimi.Valori[16];
            DipendenteCorrente.Buffer[39] = DipendenteCorrente.OreRetribuibiliMese;
            DipendenteCorrente.Buffer[40] = DipendenteCorrente.GiorniRetribuibiliMese;
            DipendenteCorrente.Buffer[81] = DipendenteCorrente.Minimi.RetribuzioneOraria;
            DipendenteCorrente.Buffer[82] = DipendenteCorrente.Minimi.RetribuzioneGiornaliera;
            DipendenteCorrente.Buffer[83] = DipendenteCorrente.Minimi.RetribuzioneMensile;
            DipendenteCorrente.Buffer[84] = DipendenteCorrente.Minimi.RetribuzioneRateo;
            DipendenteCorrente.Buffer[85] = DipendenteCorrente.CoefficienteMensilizzazioneGiorni;
            DipendenteCorrente.Buffer[86] = DipendenteCorrente.CoefficienteMensilizzazioneOre;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.DataLicenziamento))
                DipendenteCorrente.Buffer[94] = (decimal)((DateTime)DipendenteCorrente.DataLicenziamento).Subtract(DipendenteCorrente.DataAssunzione).Days + 1;
            else
            {
                DateTime dataIniziale;
                DateTime datafinale;
                Libreria.InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out dataIniziale, out datafinale);
                DipendenteCorrente.Buffer[94] = (decimal)datafinale.Subtract(DipendenteCorrente.DataAssunzione).Days + 1;
            }
            // Slot 95 holds the CIG ceiling amount. Other slots hold part-time data (98 and 99)
            // and the month's payable hours (113), which the theoretical pay block reads back.
            DipendenteCorrente.Buffer[95] = ImportoMassimaleCig();
            DipendenteCorrente.Buffer[98] = DipendenteCorrente.PercentualePartTime;
            if (DipendenteCorrente.Rapportolavorovarianti.OrePartTime != null)
                DipendenteCorrente.Buffer[99] = DipendenteCorrente.Rapportolavorovarianti.OrePartTime.Value;
            DipendenteCorrente.Buffer[113] = DipendenteCorrente.OreRetribuibiliMese;

            // Calcola valori contrattuali e retributivi
            foreach (ElementiRetributivi el in DipendenteCorrente.Minimi.ElementiRetributivi.Where(x => x.IndiceCalcolo >= 150))
            {
                if (el.Quantita != 0)
                    DipendenteCorrente.Buffer[el.IndiceCalcolo] = Math.Round(el.Valore / (decimal)el.Quantita, 2);
                else
                {
                    if (el.ValoreMensile != 0)
                        DipendenteCorrente.Buffer[el.IndiceCalcolo] = el.ValoreMensile;
                    else
                        DipendenteCorrente.Buffer[el.IndiceCalcolo] = el.Valore;
                }
            }
            foreach (ElementiRetributivi el in DipendenteCorrente.Minimi.ElementiContrattuali.Where(x => x.IndiceCalcolo >= 150))
            {
                if (el.Quantita != 0)
                    DipendenteCorrente.Buffer[el.IndiceCalcolo] = Math.Round(el.Valore / (decimal)el.Quantita, 2);
                else
                {
                    if (el.ValoreMensile != 0)
                        DipendenteCorrente.Buffer[el.IndiceCalcolo] = el.ValoreMensile;
                    else
                        DipendenteCorrente.Buffer[el.IndiceCalcolo] = el.Valore;
                }
            }
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.ImportoExtra))
                DipendenteCorrente.Buffer[106] = DipendenteCorrente.ImportoExtra.Value;
            // The solidarity severance accrual is the history total plus this year's amount,
            // revalued when the month's coefficient is above 1, minus recoveries. Slot 115 is
            // written only when the result is non-zero.
            decimal accantoSol = DatoStorico(StoricoCedolini, "AccantonamentoTfrSolidarieta");
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta))
            {
                if (DatiVigenti.CoefficientiRivalutazione[MeseCorrente] > 1)
                    accantoSol += Math.Round((decimal)DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta * DatiVigenti.CoefficientiRivalutazione[MeseCorrente], 2);
                else accantoSol += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta;
            }
            accantoSol -= DatoStorico(StoricoCedolini, "RecuperoTfrSolidarieta");
            if (accantoSol != 0)
                DipendenteCorrente.Buffer[115] = accantoSol;

            decimal accantoAzienda = Libreria.FunzioniNumeriche.ToDecimal(DipendenteCorrente.Datiannuali.AccantonamentoAzienda);
            // Slot 119 holds only this year's company accrual. Slot 117 is 70 percent of the net
            // accrued fund after history, IVS, advances and prepayments. For example, 10000 gives
            // 7000.00.
            DipendenteCorrente.Buffer[119] = accantoAzienda;
            accantoAzienda += DatoStorico(StoricoCedolini, "AccantonamentoTfrAzienda");
            accantoAzienda -= DatoStorico(StoricoCedolini, "ContributoIvsTfrAzienda");
            accantoAzienda -= DatoStorico(StoricoCedolini, "AnticipiTfr");
            accantoAzienda -= DatoStorico(StoricoCedolini, "AccontiTfr");
            DipendenteCorrente.Buffer[117] = Math.Round(accantoAzienda * 70 / 100, 2);

            // The counters run after the Buffer is filled and before the payslip fields are copied
            // over.
            CalcolaContatori();

            // Aggiona Cedolino Reale
            CedolinoCorrente.PercentualePartTime = DipendenteCorrente.PercentualePartTime;
            CedolinoCorrente.IdCentroCosto = DipendenteCorrente.Rapportolavorovarianti.IdCentroCosto;
            CedolinoCorrente.IdPosizioneInail = DipendenteCorrente.Rapportolavorovarianti.IdPosizioneInail;
            CedolinoCorrente.RetribuzioneOraria = DipendenteCorrente.Minimi.RetribuzioneOraria;
            CedolinoCorrente.RetribuzioneGiornaliera = DipendenteCorrente.Minimi.RetribuzioneGiornaliera;
            CedolinoCorrente.RetribuzioneMensile = DipendenteCorrente.Minimi.RetribuzioneMensile;

            // Crea lista paga
            CedolinoCorrente.ValoriPaga = new ObservableCollection<Model.Cedolinivaloripaga>();
            var elementiRetributivi = provider.CaricaElementiRetributivi();
            // A byte index caps the pay item list at 255 entries. Items missing from the catalogue
            // or marked as excluded from pay are skipped.
            for (byte i = 0; i < DipendenteCorrente.Minimi.ElementiRetributivi.Count(); i++)
            {
                var elementoVV = elementiRetributivi.FirstOrDefault(x => x.Id == DipendenteCorrente.Minimi.ElementiRetributivi[i].Id);
                if (elementoVV != null && !elementoVV.swEsclusioneRetribuzione)
                {
                    Model.Cedolinivaloripaga valorePaga = new Model.Cedolinivaloripaga();
                    if (elementoVV.IndiceCalcolo != null)
                        valorePaga.IndiceCalcolo = (byte)(elementoVV.IndiceCalcolo).Value;
                    valorePaga.Descrizione = elementoVV.Codice;
                    valorePaga.Valore = ConvertiValoreZero(DipendenteCorrente.Minimi.ElementiRetributivi[i].Valore);
                    if (InfoGlobali.LicenzaUso == "987" && AziendaCorrente.CodiceFiscale == "12345678901")
                        valorePaga.Valore = ConvertiValoreZero(DipendenteCorrente.Minimi.ElementiRetributivi[i].ValoreMensile);
                    CedolinoCorrente.ValoriPaga.Add(valorePaga);
                }
            }

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.OreSettimanali))
            {
                switch (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale)
                {
                    case "5":
                        // The average daily hours divide weekly hours by 5, 6, or for "A" by the
                        // number of days with scheduled hours. Any other type leaves the field
                        // unchanged.
                        CedolinoCorrente.OrarioGiornalieroMedioContrattuale = DipendenteCorrente.OreSettimanali / 5;
                        break;
                    case "6":
                        CedolinoCorrente.OrarioGiornalieroMedioContrattuale = DipendenteCorrente.OreSettimanali / 6;
                        break;
                    case "A":
                        int giorniSettimana = 0;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreDomenica))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreLunedi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreMartedi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreMercoledi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreGiovedi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreVenerdi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreSabato))
                            giorniSettimana += 1;

                        if (giorniSettimana != 0)
                            CedolinoCorrente.OrarioGiornalieroMedioContrattuale = DipendenteCorrente.OreSettimanali / giorniSettimana;
                        break;
                }
            }

            // Calcola retribuzione presunta e cerca il minimale
            if (cedolinitipicorrente.Tipo == "O" && DipendenteCorrente.Buffer[113] != 00)
            {
                DateTime dataIniziale;
                DateTime datafinale;
                Libreria.InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out dataIniziale, out datafinale);
                decimal oreOrdinarieSettimana = 0;
                DateTime? dataFine = DipendenteCorrente.Rapportolavorovarianti.DataFine;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.DataLicenziamento))
                    dataFine = DipendenteCorrente.DataLicenziamento;

                // When the variant starts after the first of the month or ends before bridator last
                // day, hours are summed only over the covered days. Otherwise the month's payable
                // hours are used.
                if (DipendenteCorrente.Rapportolavorovarianti.Decorrenza > dataIniziale || dataFine < datafinale)
                {
                    var dataCorrenteCorrente = DipendenteCorrente.Rapportolavorovarianti.Decorrenza > dataIniziale ? DipendenteCorrente.Rapportolavorovarianti.Decorrenza : dataIniziale;
                    var datafine = dataFine < datafinale ? dataFine.Value : datafinale;
                    for (DateTime data = dataCorrenteCorrente; data <= datafine; data = data.AddDays(1))
                        oreOrdinarieSettimana += LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, data);
                }
                else
                    oreOrdinarieSettimana = DipendenteCorrente.Buffer[113];

                if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
                {
                    if (oreOrdinarieSettimana != DipendenteCorrente.Buffer[113])
                        CedolinoCorrente.RetribuzioneTeorica = DipendenteCorrente.Minimi.RetribuzioneMensile / (decimal)DipendenteCorrente.Buffer[113] * (decimal)oreOrdinarieSettimana;
                    else
                        CedolinoCorrente.RetribuzioneTeorica = DipendenteCorrente.Minimi.RetribuzioneMensile;
                }
                else
                {
                    CedolinoCorrente.RetribuzioneTeorica = (decimal)DipendenteCorrente.Minimi.RetribuzioneOraria * (decimal)oreOrdinarieSettimana;
                    //Gestione Maggiorazione Minimo Edili
                    if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null)
                    {
                        if (DipendenteCorrente.EnteEdile.CassaEdile.MaggiorazioneEdile == null)
                            DipendenteCorrente.EnteEdile.CassaEdile.MaggiorazioneEdile = (decimal)18.50;
                        //18,50 + 4,95 = 23.45
                        Decimal maggiorazione = (Decimal)1.2345 + (Decimal)DipendenteCorrente.Buffer[104] / 100;
                        CedolinoCorrente.RetribuzioneTeorica = CedolinoCorrente.RetribuzioneTeorica * maggiorazione;
                    }
                }

                // Theoretical pay is rounded to whole euros before it is compared with the
                // minimum.
                CedolinoCorrente.RetribuzioneTeorica = Math.Round((decimal)CedolinoCorrente.RetribuzioneTeorica, 0);
                CedolinoCorrente.OreLavorabili = oreOrdinarieSettimana;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.RetribuzioneTeorica))
                {
                    decimal minimale = (decimal)0;
                    if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoMinimale))
                    {
                        switch (DipendenteCorrente.Qualifica.TipoMinimale)
                        {
                            case "6":
                                minimale = DatiVigenti.MinimaleAgricoliDirigente;
                                break;
                            case "5":
                                minimale = DatiVigenti.MinimaleAgricoliImpiegati;
                                break;
                            case "4":
                                minimale = DatiVigenti.MinimaleDirigente;
                                break;
                            case "3":
                                minimale = DatiVigenti.MinimaleSoci;
                                break;
                            case "2":
                                minimale = DatiVigenti.MinimaleAgricoli;
                                break;
                            default:
                                minimale = DatiVigenti.MinimaleINPS;
                                break;
                        }
                    }
                    if (minimale != 0)
                    {
                        decimal giorniFreqMinimale = 0;
                        // When the period does not cover the whole calendar month, scheduled days
                        // outside datainizio and datafinale are counted and taken off the 26 days
                        // used for the minimum. This loop leaves oreOrdinarieSettimana holding the
                        // last day's hours.
                        if (DipendenteCorrente.datainizio.Day != 1 || DipendenteCorrente.datafine.Day != DateTime.DaysInMonth(AnnoCalendario, MeseCalendario))
                        {
                            DateTime dataInizialeCalendario;
                            DateTime dataFinaleCalendario;
                            Libreria.InfoGlobali.DateMese(MeseCalendario, AnnoCalendario, out dataInizialeCalendario, out dataFinaleCalendario);
                            DateTime dataCorrenteCorrente;
                            for (dataCorrenteCorrente = dataIniziale; dataCorrenteCorrente <= datafinale; dataCorrenteCorrente = dataCorrenteCorrente.AddDays(1))
                            {
                                oreOrdinarieSettimana = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataCorrenteCorrente);
                                if (oreOrdinarieSettimana != 0)
                                {
                                    bool swGiorniLav = false;
                                    if (dataCorrenteCorrente < DipendenteCorrente.datainizio)
                                        swGiorniLav = true;
                                    if (dataCorrenteCorrente > DipendenteCorrente.datafine)
                                        swGiorniLav = true;
                                    if (swGiorniLav)
                                        giorniFreqMinimale++;
                                }
                            }
                        }
                        decimal zeroTripla = 0;
                        bool swCalcoloReale = false;
                        if (DipendenteCorrente.PercentualePartTime != 100)
                            swCalcoloReale = true;
                        if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoContribuzione) && (DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("G") || DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("H")))
                            swCalcoloReale = true;
                        if (!swCalcoloReale)
                            zeroTripla = Math.Round(minimale * (26 - giorniFreqMinimale), 2);
                        else
                        {
                            decimal oreContrattuali = 40;
                            if (DipendenteCorrente.Contratto.OreSettimanali != null)
                                oreContrattuali = DipendenteCorrente.Contratto.OreSettimanali.Value;
                            if (DipendenteCorrente.Rapportolavorovarianti.OreSettimanali != null)
                                oreContrattuali = DipendenteCorrente.Rapportolavorovarianti.OreSettimanali.Value;
                            // Part-time and G or H workers get an hourly minimum of daily minimum
                            // times 6 over contractual weekly hours. 50 * 6 / 40 = 7.50, which is
                            // then multiplied by the hours.
                            minimale = Math.Round(minimale * 6 / oreContrattuali, 2);
                            zeroTripla = Math.Round(minimale * oreOrdinarieSettimana, 0);
                        }
                        // For minimum type 2 on the full-time path, the agricultural minimum times
                        // a fixed 26 is used, ignoring uncovered days.
                        if (DipendenteCorrente.Qualifica.TipoMinimale == "2" && !swCalcoloReale)
                            zeroTripla = Math.Round(DatiVigenti.MinimaleAgricoli * 26, 0);
                        // Theoretical pay is only ever raised to the minimum, never lowered.
                        if (CedolinoCorrente.RetribuzioneTeorica < zeroTripla)
                            CedolinoCorrente.RetribuzioneTeorica = zeroTripla;
                    }
                }
            }

            // In caso di assenza prolungata riporta come retribuzione il minimo.
            if (cedolinitipicorrente.Tipo == "O" && DipendenteCorrente.Buffer[113] == 00 && DipendenteCorrente.TipoLavoratoreStatisticoUniemens == "S000" && Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.RetribuzioneTeorica))
            {
                // For S000 workers with no payable hours and no theoretical pay yet, the monthly
                // minimum rounded to whole euros is used instead.
                CedolinoCorrente.RetribuzioneTeorica = DipendenteCorrente.Minimi.RetribuzioneMensile;
                CedolinoCorrente.RetribuzioneTeorica = Math.Round((decimal)CedolinoCorrente.RetribuzioneTeorica, 0);
            }
        }
    }
}
