using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Controlli;
using CalcoloCedolini.Model;
using System.Text.RegularExpressions;
using LibreriaPaghe;
using System.Collections.Concurrent;
using GestioneAnagrafica.Classi;
using PresenzeStandard.Model;

namespace CalcoloCedolini.VVModel;

	public partial class CalcoloCedoliniVVM:INotifyPropertyChanged
	{
        private void CalcoloContributiInps(AppoggioImponibili appoggio)
		{			
			int bcl = 100;
            // Activities of type P get no INPS computation at all, and the ANF block below is
            // skipped as well.
            if (AttivitaCorrente.TipoPaghe == "P") return;		
			
			CedolinoCorrente.TipoAlqApprendista = DipendenteCorrente.TipoAlqApprendista;
			
			CedolinoCorrente.Piede!.AliquotaContributoInps = DipendenteCorrente.Qualifica.Contributi.CtrTotale;
            decimal ImpSoc = CedolinoCorrente.Piede.ImponibilprineVane!.Value;
            // A zero social taxable base skips every contribution, reduction and decontribution.
            // The ANF block still runs.
            if (ImpSoc!=decimal.Zero)
			{	
				CedolinoCorrente.Piede.ContributoInps = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrTotale / 100, 2);
				
				if (!CedolinoCorrente.Piede.ImponibileEccedenteMassimale.IsNullOrZero())
				{
					// When part of the taxable base exceeds the ceiling, the full rate applies
					// only to the portion under it. The excess is charged separately at the
					// reduced rate and then added back, so ContributoInps holds both parts.
					CedolinoCorrente.Piede.ContributoInps = Math.Round((ImpSoc - CedolinoCorrente.Piede.ImponibileEccedenteMassimale.ToDecimal()) * DipendenteCorrente.Qualifica.Contributi.CtrTotale / 100, 2);
                    CedolinoCorrente.Piede.ContributiEccedentiMassimale = Math.Round(CedolinoCorrente.Piede.ImponibileEccedenteMassimale!.Value * (DipendenteCorrente.Qualifica.Contributi.CtrTotale - 33) / 100, 2);
					CedolinoCorrente.Piede.ContributoInps += CedolinoCorrente.Piede.ContributiEccedentiMassimale;
				}
				
				var Aziendaenti = AttivitaCorrente.ListaEnti.FirstOrDefault(x=>x.TipoEnte==1215);

				// Sickness and maternity shares are computed only when the company ente flags them
				// as separate, and each needs both a code and a non-zero rate.
				if (Aziendaenti != null && Aziendaenti.swCtrMalattiaSeparati == true)
				{
					if (!String.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceCtrMalattia) && !DipendenteCorrente.Qualifica.Contributi.CtrMalattia.IsNullOrZero())
						CedolinoCorrente.Piede.ContributoInpsMalattia = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrMalattia!.Value / 100, 2);

					if (!String.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceCtrMaternita) && !DipendenteCorrente.Qualifica.Contributi.CtrMaternita.IsNullOrZero())
						CedolinoCorrente.Piede.ContributoInpsMaternita = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrMaternita!.Value / 100, 2);
				}
				
				if (DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione!=decimal.Zero)
				{
					CedolinoCorrente.Piede.AliquotaRiduzioneInps = DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione;
					CedolinoCorrente.Piede.RiduzioneInps = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione / 100, 2);

					if (DipendenteCorrente.Qualifica.CodiceEsenzioneInps == "R900") CedolinoCorrente.Piede.RiduzioneInps = CedolinoCorrente.Piede.RiduzioneInps.AggiungiValore(CedolinoCorrente.Piede.RitenuteIvsAggiuntivo);
				}

				if (DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo1 != null)
					CedolinoCorrente.Piede.ContributoInpsAggiuntivo1 = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo1!.Value / 100, 2);

				if (DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo2 != null)
					CedolinoCorrente.Piede.ContributoInpsAggiuntivo2 = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo2!.Value / 100, 2);

				if (!DipendenteCorrente.RapportoLavoro.NumeroRinnovo.IsNullOrZero() && (int)DipendenteCorrente.RapportoLavoro.NumeroRinnovo! <= 5 && (AnnoCorrente > 2019 || (AnnoCorrente==2019 && MeseCorrente>=9)))
				{
					// Each renewal adds 0.5 points, with at most 5 renewals checked above. For
					// example, 3 renewals give 1.5 points, and a 40% exemption then lowers that to
					// 0.9.
					CedolinoCorrente.Piede.AliquotaRinnovo = 0.5M * DipendenteCorrente.RapportoLavoro.NumeroRinnovo??0;
					if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero() && String.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEsenzioneInps))
					{
						CedolinoCorrente.Piede.AliquotaRinnovo -= FunzioniNumeriche.Arrotonda(CedolinoCorrente.Piede.AliquotaRinnovo!.Value*DipendenteCorrente.Qualifica.PercentualeEsenzioneInps!.Value/100,2);
					}
					
					// Unlike the other amounts, ContributoRinnovo is not rounded to cents here,
					// and bcl is used as the divisor of 100.
					if (CedolinoCorrente.Piede.AliquotaRinnovo!=0) CedolinoCorrente.Piede.ContributoRinnovo = ImpSoc * CedolinoCorrente.Piede.AliquotaRinnovo / bcl;  
				}
				
				decimal ImpTot = DipendenteCorrente.Buffer[116];
					
				if (DipendenteCorrente.Qualifica.Contributi.CtrTfr != null && DipendenteCorrente.Qualifica.Contributi.CtrTfr !=0)
				{
					decimal AliquotaTFR = DipendenteCorrente.Qualifica.Contributi.CtrTfr ?? 0;
					if (DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != null) AliquotaTFR -= Math.Round(AliquotaTFR * (DipendenteCorrente.Qualifica.PercentualeEsenzioneInps ?? 0) / 100, 2);
					if (AliquotaTFR > 0)
					{
						decimal ImpTFRFondo = 0;
						if (!CedolinoCorrente.Piede.QuotaQUIR.IsNullOrZero())
						{
							ImpTFRFondo = AliquotaTFR;
							CedolinoCorrente.Piede.RiduzioneInpsTfrQUIR = Math.Round(ImpSoc * AliquotaTFR / 100, 2);
							
						}
						else
						{
							if (DipendenteCorrente.ProfiloFondo != null)
							{
								var Prof = DipendenteCorrente.ProfiloFondo;
								if (Prof.PercentualeTfr != null && Prof.PercentualeTfr != 0)
								{
			 						CedolinoCorrente.Piede.RiduzioneInpsTfrFondo = Math.Round(ImpSoc * AliquotaTFR / 100, 2);
			 						// Only the fund's share of the TFR offset is kept. For
			 						// example, an ImpSoc of 2000 at 0.30% gives 6.00, and a 50%
			 						// PercentualeTfr leaves 3.00.
			 						CedolinoCorrente.Piede.RiduzioneInpsTfrFondo = Math.Round(CedolinoCorrente.Piede.RiduzioneInpsTfrFondo.Value * Prof.PercentualeTfr.Value / 100,2);
					 				
									ImpTFRFondo = Math.Round(AliquotaTFR * Prof.PercentualeTfr.Value / 100, 2);
								}
							}							
							if (CedolinoCorrente.Piede.AccantonamentoTfrTesoreria != null)
							{
								CedolinoCorrente.Piede.RiduzioneInpsTfrTesoreria = Math.Round(ImpSoc * AliquotaTFR / 100, 2);						
								
								if (CedolinoCorrente.Piede.RiduzioneInpsTfrFondo != null)
									CedolinoCorrente.Piede.RiduzioneInpsTfrTesoreria = CedolinoCorrente.Piede.RiduzioneInpsTfrTesoreria - CedolinoCorrente.Piede.RiduzioneInpsTfrFondo.Value;
								
								ImpTFRFondo = AliquotaTFR;
							}
						}
						
						// ImpTot starts from Buffer[116] and loses the TFR rate points routed to a
						// fund or treasury. For example, an AliquotaTFR of 0.30 with a 50% fund
						// share subtracts 0.15. The running value becomes
						// AliquotaRiduzioneL1902015 further down.
						ImpTot -= ImpTFRFondo;
					}	
				}
				
				decimal DL203=0;
				
				// Years not listed, including those before 2010, take the last value.
				switch(AnnoCorrente)
				{
                    case 2010: DL203 = 0.23M; break;
                    case 2011: DL203 = 0.25M; break;
                    case 2012: DL203 = 0.26M; break;
                    case 2013: DL203 = 0.27M; break;
                    default: DL203 = 0.28M; break;
				}
				
				decimal Eccedenza = 0;
				
				if (CedolinoCorrente.Piede.AliquotaContributoInps != null) Eccedenza += CedolinoCorrente.Piede.AliquotaContributoInps.Value;
				if (CedolinoCorrente.Piede.AliquotaRiduzioneInps != null) Eccedenza -= CedolinoCorrente.Piede.AliquotaRiduzioneInps.Value;
                
				// Eccedenza is the contribution rate net of the reduction rate. The DL203 offset
				// applies only when that net rate is larger than the DL203 points.
				if (Eccedenza > DL203)
				{
					decimal ImpTFRFondoL1902015 = 0;
					if (!CedolinoCorrente.Piede.QuotaQUIR.IsNullOrZero())
					{
						// A QUIR quota takes precedence, and the fund and treasury branches are
						// skipped entirely.
						ImpTFRFondoL1902015 = DL203;
						
						CedolinoCorrente.Piede.RiduzioneInpsDl203QUIR = Math.Round(ImpSoc * DL203 / 100, 2);
						if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero()) CedolinoCorrente.Piede.RiduzioneInpsDl203QUIR = CedolinoCorrente.Piede.RiduzioneInpsDl203QUIR - Math.Round(CedolinoCorrente.Piede.RiduzioneInpsDl203QUIR!.Value * DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value/100,2);
					}
					else
					{
						if (DipendenteCorrente.ProfiloFondo != null && !DipendenteCorrente.Qualifica.Contributi.CtrTfr.IsNullOrZero())
						{
							var Prof = DipendenteCorrente.ProfiloFondo;
							if (Prof.PercentualeTfr != null && Prof.PercentualeTfr != 0)
							{							
								CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo = Math.Round(ImpSoc * DL203 / 100, 2);
								if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero())
									CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo = CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo - Math.Round(CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo!.Value * DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value/100,2);															
								
								// The exemption is applied first and the fund share second. Each
								// step is rounded to cents, so swapping them can change the last
								// cent.
								CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo = Math.Round(CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo!.Value * Prof.PercentualeTfr.Value / 100, 2);
								ImpTFRFondoL1902015 = Math.Round(DL203 * Prof.PercentualeTfr.Value / 100, 2);
							}
						}
						if (CedolinoCorrente.Piede.AccantonamentoTfrTesoreria != null)
						{
							CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria = Math.Round(ImpSoc * DL203 / 100, 2);
							if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero())
								CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria = CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria - Math.Round(CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria!.Value * DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value/100,2);															
							if (CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo != null)
								CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria = CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria - CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo!.Value;
							ImpTFRFondoL1902015 = DL203;
						}
					}										
					// The same DL203 points are removed from ImpTot a second time. This happens
					// only when the net contribution rate exceeds them, and only for the share
					// actually sent to QUIR, fund or treasury.
					ImpTot -= ImpTFRFondoL1902015;
				}
				
				if (DipendenteCorrente.Qualifica.CodiceEsenzioneInps == "R830" && !DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero())
				{
					decimal Val = Math.Round(CedolinoCorrente.Piede.AliquotaContributoInps!.Value * DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value / 100, 2);
					ImpTot -= Val + 0.7M;
				}
				
				// The derived rate is stored only when the source buffer is positive. The
				// decontribution blocks below test it for non-zero, so a zero or negative buffer
				// disables both of them.
				if (DipendenteCorrente.Buffer[116] > 0) CedolinoCorrente.Piede.AliquotaRiduzioneL1902015 = ImpTot;

				if (!DipendenteCorrente.Contratto.Settore.Contributi.RiduzioneEdili.IsNullOrZero() && ImpSoc != decimal.Zero)
				{
					if ((DipendenteCorrente.Contratto.swEdilizia == true) && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null == true && DipendenteCorrente.PercentualePartTime == 100)
					{
						bool SwRiduzione = true;

						if (!String.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoContribuzione))
						{
							if (DipendenteCorrente.Qualifica.TipoContribuzione == "53" || DipendenteCorrente.Qualifica.TipoContribuzione == "59") SwRiduzione = false;
							if (DipendenteCorrente.Qualifica.TipoContribuzione == "52" || DipendenteCorrente.Qualifica.TipoContribuzione == "55") SwRiduzione = false;

							// PadLeft(1) leaves a non-empty string unchanged. The unanchored
							// pattern excludes any contribution type that contains an uppercase
							// A–H anywhere.
							if (Regex.IsMatch(DipendenteCorrente.Qualifica.TipoContribuzione.PadLeft(1), "[A-H]")) SwRiduzione = false;
						}
						if (DipendenteCorrente.Qualifica.QualificaAssicurativa != null && DipendenteCorrente.Qualifica.QualificaAssicurativa == "O") SwRiduzione = false;
						if (DipendenteCorrente.Qualifica.swVersamentoMarche == true) SwRiduzione = false;
						
						if (DipendenteInTRIE()) SwRiduzione = false;
						
						if (SwRiduzione)
						{
							decimal? Val = DipendenteCorrente.Qualifica.Contributi.CtrDs.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrTfr);
							Val = Val.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCuaf);							
							Val = Val.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig);							
							
							decimal SemestrePrecedente = 0;
							if (Aziendaenti != null) SemestrePrecedente = ((decimal?)Aziendaenti.ForzaSemestrePrecedente).ToDecimal();
							// The CIG component is reduced only when the forced previous-semester
							// value is above 15. With no matching ente, the value stays at 0.
							if (SemestrePrecedente>15)
								Val = Val.SottraiValore(DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinariaDipendente);
							
							Val = Val.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrMalattia);
							Val = Val.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrMaternita);
							
							if (!CedolinoCorrente.Piede.AccantonamentoTfrTesoreria.IsNullOrZero() || !CedolinoCorrente.Piede.AccantonamentoTfrFondo.IsNullOrZero())
							{
								Val = Val.SottraiValore(DipendenteCorrente.Qualifica.Contributi.CtrTfr);
								
								// DL203 is the value chosen by AnnoCorrente, while the later
								// switch uses the competence year from MeseCompetenza. The two can
								// differ on arrears payslips.
								Val = Val.SottraiValore(DL203);
							}
							
							if (!DipendenteCorrente.Qualifica.Contributi.CtrDs.IsNullOrZero())
								Val = Val.SottraiValore(0.30M);
							
                            if (!CedolinoCorrente.Piede.AccantonamentoTfrFondo.IsNullOrZero() || !CedolinoCorrente.Piede.AccantonamentoTfrTesoreria.IsNullOrZero())
                            {
								Val = Val.SottraiValore(0.20M);
								
								Val = Val.SottraiValore(DipendenteCorrente.Qualifica.Contributi.CtrTfr);
								
								// MeseCompetenza is in the form yyyymm, so dividing by 100 gives
								// the year. For example, 201305 gives 2013, which subtracts 0.27.
								switch (CedolinoCorrente.MeseCompetenza / 100)
								{
                                    case 2012: Val = Val.SottraiValore(0.26M); break; //2012 L.1902015
                                    case 2013: Val = Val.SottraiValore(0.27M); break; //2013 L.1902015
                                    default: Val = Val.SottraiValore(0.28M); break; //2014 L.1902015
								}
							}
							
							// Val is a sum of percentage points and RiduzioneEdili is also a
							// percentage, so the product is divided by 10000. For example, 2000.00
							// × 5.0 × 11.5 / 10000 gives a reduction of 115.00.
							if (!Val.IsNullOrZero()){ CedolinoCorrente.Piede.RiduzioneEdili = Math.Round(ImpSoc * Val.Value * DipendenteCorrente.Contratto.Settore.Contributi.RiduzioneEdili.Value / 10000, 2); }						
						}
					}
				}

				DateTime DataAssunzione = DipendenteCorrente.DataAssunzione;
				// An earlier seniority date replaces the hiring date. The 2021–2024 window accepts
				// only hires on or before 30 June 2024.
				if (!DipendenteCorrente.RapportoLavoro.DataAnzianita.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataAnzianita < DipendenteCorrente.DataAssunzione) DataAssunzione = DipendenteCorrente.RapportoLavoro.DataAnzianita ?? DipendenteCorrente.DataAssunzione;

                if (AnnoCorrente >= 2021 && AnnoCorrente<=2024 && !CedolinoCorrente.Piede.AliquotaRiduzioneL1902015.IsNullOrZero() && CedolinoCorrente.Piede.swDecontribuzione == true && DataAssunzione <= new DateTime(2024,6,30))
				{
                     decimal percDecont = 30;

                    decimal ImpCalcolo = ImpSoc - CedolinoCorrente.Piede.ImponibileEccedenteMassimale.ToDecimal();
                    // percDecont is a percentage applied to a percentage rate, hence the division
                    // by 10000. For example, 2000 × 29.0 × 30 / 10000 gives 174.00.
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(ImpCalcolo * CedolinoCorrente.Piede.AliquotaRiduzioneL1902015!.Value * percDecont / 10000, 2);
                    if (CedolinitipiCorrente.Tipo == "O" && DipendenteCorrente.RapportoLavoro.IncentivoTipo =="ASPI" && DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza,DipendenteCorrente.RapportoLavoro.IncentivoScadenza))
                    {
                    // For ordinary payslips with an active ASPI incentive, the incentive amount is
                    // taken off the full relief before the percentage is applied. The result is
                    // rounded twice, and it can go negative if the incentive exceeds the relief.
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(ImpCalcolo * CedolinoCorrente.Piede.AliquotaRiduzioneL1902015!.Value/100, 2);
                    CedolinoCorrente.Piede.DecontribuzioneSUD = CedolinoCorrente.Piede.DecontribuzioneSUD-DipendenteCorrente.RapportoLavoro.IncentivoImporto;
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(CedolinoCorrente.Piede.DecontribuzioneSUD!.Value * percDecont/100, 2);
                    }
				}

				DataAssunzione = DipendenteCorrente.DataAssunzione;
				if (!DipendenteCorrente.RapportoLavoro.DataAnzianita.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataAnzianita < DipendenteCorrente.DataAssunzione)
					DataAssunzione = DipendenteCorrente.RapportoLavoro.DataAnzianita??DipendenteCorrente.DataAssunzione;

				// For the 2025–2029 window, a later conversion to a permanent contract moves the
				// reference date forward. The employee must have been hired before 1 January of
				// the current year.
				if (!DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI > DataAssunzione)
					DataAssunzione = DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI??DipendenteCorrente.DataAssunzione;

				string QA = DipendenteCorrente.Qualifica.QualificaAssicurativa;
				
				bool swConTermine = false;
				
				// A contract is treated as fixed-term when it has a planned end date or one of the
				// two listed UNILAV types, and fixed-term contracts are excluded from
				// decontribution.
				if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero()) swConTermine = true;
				else if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.00" || DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.01") swConTermine = true;
				
				if (AnnoCorrente >=2025 && AnnoCorrente <=2029 && !CedolinoCorrente.Piede.AliquotaRiduzioneL1902015.IsNullOrZero() && CedolinoCorrente.Piede.swDecontribuzione == true && DataAssunzione < new DateTime(AnnoCorrente,1,1) &&
				    CedolinitipiCorrente.Tipo != "A" && LibreriaPaghe.Varie.swApprendista(QA) == false && QA != "R" && QA != "W" && Aziendaenti.DACida == null && swConTermine == false)
				{
					if (AnnoCorrente !=2025 || (AnnoCorrente==2025 && MeseCorrente>=2)) //start 2° mese del 2025
					{										
                    decimal percDecont = 25;
					decimal MaxMensile = 145;
                    // Percentages and monthly caps step down by year: 25/145 in 2025, 20/125 in
                    // 2026–27, 20/100 in 2028 and 15/75 in 2029.
                    if (AnnoCorrente >=2026 && AnnoCorrente <= 2027) {percDecont = 20; MaxMensile = 125;}
                    else if (AnnoCorrente ==2028) {percDecont = 20; MaxMensile = 100;}
                    else if (AnnoCorrente ==2029) {percDecont = 15; MaxMensile = 75;}

                    decimal ImpCalcolo = ImpSoc - CedolinoCorrente.Piede.ImponibileEccedenteMassimale.ToDecimal();
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(ImpCalcolo * CedolinoCorrente.Piede.AliquotaRiduzioneL1902015!.Value * percDecont / 10000, 2);
                    if (CedolinitipiCorrente.Tipo == "O" && DipendenteCorrente.RapportoLavoro.IncentivoTipo =="ASPI" && DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza,DipendenteCorrente.RapportoLavoro.IncentivoScadenza))
                    {
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(ImpCalcolo * CedolinoCorrente.Piede.AliquotaRiduzioneL1902015!.Value/100, 2);
                    CedolinoCorrente.Piede.DecontribuzioneSUD = CedolinoCorrente.Piede.DecontribuzioneSUD-DipendenteCorrente.RapportoLavoro.IncentivoImporto;
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(CedolinoCorrente.Piede.DecontribuzioneSUD!.Value * percDecont/100, 2);
                    }
                    

                    // The cap is applied after the incentive adjustment, so it bounds either
                    // formula. For example, in 2026 a computed 160.00 is cut to 125.
                    if (CedolinoCorrente.Piede.DecontribuzioneSUD > MaxMensile) CedolinoCorrente.Piede.DecontribuzioneSUD = MaxMensile;
				}
				}
			}
			//Calcolo anf sul TotaleT4
			if (AttivitaCorrente.swAnft4 == true && !CedolinoCorrente.ImponibileAnfT4.IsNullOrZero())
			{
				var enteImponibile = CedolinoCorrente.Enti.FirstOrDefault(x=>x.Tipo == "I" && x.NumeroImponibile1==1);
				if (enteImponibile == null)
				{
					enteImponibile = new Cedolinienti() {Tipo = "I"};
					enteImponibile.NumeroImponibile1 = 1;
					CedolinoCorrente.Enti.Add(enteImponibile);
				}
				enteImponibile.Imponibile2 = enteImponibile.Imponibile2.AggiungiValore(CedolinoCorrente.ImponibileAnfT4);
								
				if (!DipendenteCorrente.Qualifica.Contributi.CtrCuaf.IsNullOrZero())
				{
					decimal Val = Math.Round(CedolinoCorrente.ImponibileAnfT4 * DipendenteCorrente.Qualifica.Contributi.CtrCuaf.Value / 100, 2);
					// The exemption percentage is skipped for licence 737. Otherwise it reduces
					// the contribution, so 100.00 at a 40% exemption becomes 60.00.
					if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero() && InfoGlobali.LicenzaUso != "737")
						Val -= Math.Round(Val*DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value/100, 2);

					enteImponibile.ContributoAzienda2 = enteImponibile.ContributoAzienda2.AggiungiValore(Val);
				}
			}			
		}
	}
