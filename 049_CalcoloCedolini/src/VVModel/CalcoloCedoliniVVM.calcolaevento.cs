/*
 * Rebuilds the calculation rows of the current payroll event, EventoCorrente.ListaCalcoli, from
 * its Tipo, SottoTipo and dates, then saves them through provider.AggiornaCedoliniEventi. Types
 * "M" and "I" build PeriodoEvento bands keyed by FinoA and walk each day of every period returned
 * by ControlloDateEventi. They open a new Cedolinieventicalcoli row when a day enters another
 * band, calling AggiungiIntegrazione before the walk and CalcoloIntegrazione on each day. The
 * other types check dates through the out-parameter overload and fill one row. Shared state lives
 * in DipendenteCorrente, EventoCorrente, CedolinoCorrente, AttivitaCorrente, MeseCorrente and
 * AnnoCorrente. A failed check or a cancelled dialog returns early, after the row list was
 * cleared, and skips the save.
 */
using CalcoloCedolini.Model;
using Controlli;
using Libreria;
using LibreriaPaghe;
using LibreriaPaghe.CalcolaMinimi;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM
    {
        internal void CalcolaEvento()
		{
			// Local constants used as rates and multipliers: trenta, cinquanta and ottanta are the
			// 30, 50 and 80 percent rates divided by cento, due doubles counted hours, and uno is
			// the multiplier set on the "C" integration row.
			int uno = 1;
			int due = 2;
			int trenta = 30;
			int cento = 100;
			int cinquanta = 50;
			int ottanta = 80;

			// eventoDaGiorno is the 1-based day number of the event that picks a band.
			// currentEventoTemp remembers the band of the previous day so a change of band can be
			// detected; it is declared outside both period loops.
			int eventoDaGiorno;
			PeriodoEvento currentEventoTemp = null;
			// The coefficient starts from DipendenteCorrente.CoefficienteMensilizzazioneGiorni.
			// Only the "M" and "I" branches replace it, so the "H" branch always uses this
			// starting value.
			decimal coefficienteCorrezioneMese = DipendenteCorrente.CoefficienteMensilizzazioneGiorni;
			DateTime d1, d2;
			// Clearing here means every path leaves no stale rows from an earlier calculation,
			// including an early return and a Tipo with no case.
			EventoCorrente.ListaCalcoli.Clear();

			switch (EventoCorrente.Tipo)
			{
				case "M":
					// Subtypes V6, V7 and V8 require CodiceFiscaleFamiliare to be filled; the
					// message asks for the certificate code. The check runs before any date check,
					// so nothing else is computed when it fails.
					if ((EventoCorrente.SottoTipo == "V6" || EventoCorrente.SottoTipo == "V7" || EventoCorrente.SottoTipo == "V8") && string.IsNullOrEmpty(EventoCorrente.CodiceFiscaleFamiliare))
					{
						MessageBox.Show("Manca il codice PUC del certificato medico, obbligatorio per questo tipo di evento.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
						return;
					}

					EventoCorrente.ListaCalcoli.Clear();
					Model.Cedolinieventicalcoli cecEvento = null;
					// The parameterless ControlloDateEventi returns the checked periods, each with
					// its own DataInizio and DataFine. An empty list stops the method without
					// saving.
					var listaPeriodiCheck = ControlloDateEventi();
                    if (listaPeriodiCheck.Count() == 0) return;

                    // Each checked period is worked out separately, because a period outside the
                    // current month needs bridator own minimums and bridator own monthly coefficient.
                    foreach (var currentPeriodo in listaPeriodiCheck)
                    {
						List<PeriodoEvento> listaPeriodiEvento = new List<PeriodoEvento>();
						DateTime dInizio, dFine;
						dInizio = currentPeriodo.DataInizio;
						dFine = currentPeriodo.DataFine;
						var annoP = dInizio.Year;
						var meseP = dInizio.Month;
						var minimi = DipendenteCorrente.Minimi;
						// The coefficient is reset for each period. Without this, a value computed
						// for an earlier period outside the current month would carry over to a
						// period inside it.
						coefficienteCorrezioneMese = DipendenteCorrente.CoefficienteMensilizzazioneGiorni;
                        if(meseP != MeseCorrente || annoP != AnnoCorrente)
                        {
							int? provcassa = AttivitaCorrente.ProvinciaSede;
							// Where a construction fund is configured, bridator province takes
							// precedence over the site province.
							if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null) provcassa = DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia;
							// The variant id for that month and year comes from the provider and
							// feeds CalcolaMinimi. If no variant is found, idvar is null and
							// .Value throws InvalidOperationException.
							int? idvar = provider.CercaIdVarianteDipendenteMP(DipendenteCorrente.IdRapportoLavoro, meseP, annoP);
							minimi = CalcolaMinimi.Calcola(idvar.Value, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.RetribuzioneCassaEdile, annoP, meseP, provcassa);
							// datainizioE and datafineE are the first and last day of the period's
							// month. The last day is the first of the month plus one month minus
							// one day, so a leap-year February ends on the 29th.
							DateTime datainizioE = new DateTime(annoP, meseP, 1);
							DateTime datafineE = datainizioE.AddMonths(1).AddDays(-1);
							DateTime datascorre = datainizioE;
							decimal giorni = 0;

							// Counts the days of that month on which OreGiornaliere reports hours;
							// this count becomes the divisor of the month's coefficient.
							for (; datascorre <= datafineE;)
							{
								decimal ore = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, datascorre);
								if (ore != 0) giorni++;
								datascorre = datascorre.AddDays(1);
							}
							coefficienteCorrezioneMese = 1;
							// Worked: DivisoreGiornaliero 26 and 22 days with hours give 26 / 22 ≈
							// 1.1818. Without a divisor, or with no day that has hours, the
							// coefficient stays 1.
							if (DipendenteCorrente.Contratto.DivisoreGiornaliero != null && giorni != 0) coefficienteCorrezioneMese = DipendenteCorrente.Contratto.DivisoreGiornaliero.Value / giorni;
						}

						// Maternity subtype "M": the 80 percent band with CodiceIndennita 5 lasts
						// giorniBase days, and every later day falls into the 30 percent band with
						// CodiceIndennita 6.
						if (EventoCorrente.SottoTipo == "M")
						{
							int giorniBase = 5 * 30;
							// Worked: without DataParto, giorniBase stays 150. With DataInizio 10
							// January and DataParto 1 March, dridotta is 1 June and dnascita 10
							// June; the later of the two wins, so giorniBase is 151 in a non-leap
							// year. A DataInizio after dridotta drops the 80 percent band
							// entirely.
							DateTime dnascita = EventoCorrente.DataInizio.AddMonths(5);
							if (EventoCorrente.DataParto != null)
							{
								DateTime dridotta = EventoCorrente.DataParto.Value.AddMonths(3);
								if (EventoCorrente.DataInizio > dridotta) giorniBase = 0;
								else
								{
									if (dridotta > dnascita) dnascita = dridotta;
									giorniBase = dnascita.Subtract(EventoCorrente.DataInizio).Days;
								}
							}
							if (giorniBase != 0)
							{
								listaPeriodiEvento.Add(new PeriodoEvento { FinoA = giorniBase, PercentualeEnte = ottanta, PercentualeAzienda = 0, CodiceIndennita = 5, CodiceIntegrazione = 11 });
							}
							listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 9999, PercentualeEnte = trenta, PercentualeAzienda = 0, CodiceIndennita = 6 });
						}
						else
						{
							// When the event began in an earlier year, giorniBase2 adds to 180 the
							// days from DataInizio to 1 January of AnnoCorrente. For example,
							// DataInizio 1 December gives 180 + 31 = 211, so the last paid band
							// reaches event day 211 instead of 180.
							int limiteGiornipergiorno = 180;
							int giorniBase2 = 180;
							if (EventoCorrente.DataInizio.Year < AnnoCorrente)
							{
								giorniBase2 = limiteGiornipergiorno + new DateTime(AnnoCorrente, 1, 1).Subtract(EventoCorrente.DataInizio).Days;
							}
							// The first three days carry no ente percentage. Construction
							// contracts with TipoRetribuzioneMalattia "O" use integration code 30
							// with deduction code 40; all others use integration code 10 alone.
							if (DipendenteCorrente.Contratto.swEdilizia && EventoCorrente.TipoRetribuzioneMalattia == "O")
							{
								listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 3, PercentualeEnte = 0, PercentualeAzienda = 0, CodiceIntegrazione = 30, CodiceTrattenuta = 40 });
							}
							else
							{
								listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 3, PercentualeEnte = 0, PercentualeAzienda = 0, CodiceIntegrazione = 10 });
							}
							// For sector type "PE" with swCtrMalattiaAggiuntivi, days 4 to 180,
							// and up to giorniBase2 when that is larger, are paid at 80 percent
							// with code 7. When giorniBase2 is 180, the second band is never
							// picked because the first one already covers those days.
							if(DipendenteCorrente.Contratto.Settore.Tipo == "PE" && DipendenteCorrente.EntePrevidenziale != null && DipendenteCorrente.EntePrevidenziale.swCtrMalattiaAggiuntivi==true)
							{
								listaPeriodiEvento.Add(new PeriodoEvento { FinoA = limiteGiornipergiorno, PercentualeEnte = ottanta, PercentualeAzienda = 0, CodiceIndennita = 7, CodiceIntegrazione = 11 });
                                listaPeriodiEvento.Add(new PeriodoEvento { FinoA = giorniBase2, PercentualeEnte = ottanta, PercentualeAzienda = 0, CodiceIndennita = 7, CodiceIntegrazione = 11 });
                            }
                            else
							{
								// Otherwise days 4 to 20 are paid at 50 percent (code 1) and the
								// rest up to giorniBase2 at 66.66 percent (code 3). The
								// construction variant splits the 66.66 band at day 180 into two
								// bands with identical codes, so day 181 opens a new row.
								if (DipendenteCorrente.Contratto.swEdilizia && EventoCorrente.TipoRetribuzioneMalattia == "O")
								{
									listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 20, PercentualeEnte = cinquanta, PercentualeAzienda = 0, CodiceIndennita = 1, CodiceIntegrazione = 31, CodiceTrattenuta = 41 });
									listaPeriodiEvento.Add(new PeriodoEvento { FinoA = limiteGiornipergiorno, PercentualeEnte = 66.66M, PercentualeAzienda = 0, CodiceIndennita = 3, CodiceIntegrazione = 33, CodiceTrattenuta = 43 });
									listaPeriodiEvento.Add(new PeriodoEvento { FinoA = giorniBase2, PercentualeEnte = 66.66M, PercentualeAzienda = 0, CodiceIndennita = 3, CodiceIntegrazione = 33, CodiceTrattenuta = 43 });
								}
								else
								{
									listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 20, PercentualeEnte = cinquanta, PercentualeAzienda = 0, CodiceIndennita = 1, CodiceIntegrazione = 11 });
									listaPeriodiEvento.Add(new PeriodoEvento { FinoA = giorniBase2, PercentualeEnte = 66.66M, PercentualeAzienda = 0, CodiceIndennita = 3, CodiceIntegrazione = 11 });
								}
							}
							// The final 9999 band covers every later day with no ente percentage.
							// Construction contracts use integration 33 with deduction 43; all
							// others use integration 11.
							if (DipendenteCorrente.Contratto.swEdilizia)
							{
								listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 9999, PercentualeEnte = 0, PercentualeAzienda = 0, CodiceIntegrazione = 33, CodiceTrattenuta = 43 });
							}
							else
							{
								listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 9999, PercentualeEnte = 0, PercentualeAzienda = 0, CodiceIntegrazione = 11 });
							}
						}

						//calcolo integrazione
						//——  prime 20 giornate: indennità di malattia pari al 50% della retribuzione
						//——  giornate successive fino alla 180ª: indennità di malattia pari al 66,66% della retribuzione
						//——  giorni residui: nessuna indennità
						var str = EventoCorrente.Tipo;
						// Maternity is passed to AggiungiIntegrazione as type "A" instead of "M".
						// The list goes by ref, so the day loop searches whatever bands
						// AggiungiIntegrazione leaves in it.
						if (EventoCorrente.Tipo == "M" && EventoCorrente.SottoTipo == "M") str = "A";
						this.AggiungiIntegrazione(str, ref listaPeriodiEvento);

                        // indLimite is set when the qualification has a CodiceEnpals and the
                        // relationship has a DataTerminePrevista or a TipologiaUnilav other than
                        // "A.01.00". When it is set, the prompt below is skipped and, after the
                        // day loop, every non-maternity indemnity is cleared.
                        bool indLimite = false;
                        if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEnpals) && (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista) || (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav) && DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav != "A.01.00"))) indLimite = true;

                        int giorniNonApplicazione = 0;
						if (!indLimite)
                        {
							// For the same fixed-term condition without a CodiceEnpals, and only
							// for non-apprentices, giorniNonApplicazione counts the days from
							// DataAssunzione to the event start. For example, hiring on 1 January
							// and sickness from 2 March of a non-leap year gives 60. Only days
							// whose eventoDaGiorno exceeds this count add to
							// GiorniIndennizzatiINPS.
							if ((!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista) || (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav) && DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav != "A.01.00")) && (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa) == false)) giorniNonApplicazione = (EventoCorrente.DataInizio - DipendenteCorrente.DataAssunzione).Days;
							// The yes/no prompt appears only for TipoMalattia "O" and defaults to
							// Yes; answering No sets the count to 0, which turns off the INPS
							// counting. It sits inside the period loop, so it is asked once per
							// period.
							if (giorniNonApplicazione != 0 && DipendenteCorrente.Qualifica.TipoMalattia == "O")
							{
								var ris = System.Windows.MessageBox.Show("Vuoi l'applicazione del limite per i lavoratori a tempo determinato?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, MessageBoxResult.Yes);
								if (ris == MessageBoxResult.No) giorniNonApplicazione = 0;
							}
						}

						// Walks every calendar day of the period. Each day updates the current
						// row's dates, absence and counters, and CalcoloIntegrazione then runs
						// with that row and band.
						for (var dataLoop = dInizio; dataLoop <= dFine; dataLoop = dataLoop.AddDays(1))
						{
							// Worked: DataInizio 1 March and dataLoop 5 March give day 5. With
							// GiorniPrecedenti 10 on subtypes P, R, V6, V7 or V8 it becomes day
							// 15, which can move the day into a later band.
							eventoDaGiorno = dataLoop.Subtract(EventoCorrente.DataInizio).Days + 1;
							if (EventoCorrente.GiorniPrecedenti != null && (EventoCorrente.SottoTipo == "P" || EventoCorrente.SottoTipo == "R" || EventoCorrente.SottoTipo == "V6" || EventoCorrente.SottoTipo == "V7" || EventoCorrente.SottoTipo == "V8")) eventoDaGiorno += EventoCorrente.GiorniPrecedenti.Value;

							// Bands are searched in list order and the first whose FinoA reaches
							// the day wins. If none does, First throws InvalidOperationException;
							// the 9999 bands added above reach any day up to 9999.
							PeriodoEvento tempEvento = (from x in listaPeriodiEvento
														where x.FinoA >= eventoDaGiorno
														select x).First();

							// A change of band opens a new row, so each row covers a run of
							// consecutive days in one band. Codes left at 0 in the band stay unset
							// on the row.
							if (currentEventoTemp == null || tempEvento != currentEventoTemp)
							{
								currentEventoTemp = tempEvento;
								// Reaching the 30 percent maternity band (code 6) shows an error
								// and returns mid-loop. The rows built so far stay in
								// ListaCalcoli, but nothing is saved.
								if (EventoCorrente.SottoTipo == "M" && tempEvento.CodiceIndennita == 6)
								{
									System.Windows.MessageBox.Show("Per i periodi di maternità facoltativa, bisogna creare l'apposito evento in congedi parentali.", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
									return;
								}
								cecEvento = new Cedolinieventicalcoli();
								if (tempEvento.CodiceIndennita != 0) cecEvento.CodiceIndennita = tempEvento.CodiceIndennita;
								if (tempEvento.CodiceIntegrazione != 0) cecEvento.CodiceIntegrazione = tempEvento.CodiceIntegrazione;
								if (tempEvento.CodiceTrattenuta != 0) cecEvento.CodiceTrattenuta = tempEvento.CodiceTrattenuta;
								EventoCorrente.ListaCalcoli.Add(cecEvento);
								// These two steps bring the row start back to dataLoop. For
								// example, day 15 from 1 March gives 15 March, and subtracting
								// GiorniPrecedenti 10 gives 5 March.
								cecEvento.DataInizio = EventoCorrente.DataInizio.AddDays(eventoDaGiorno - 1);
								if (EventoCorrente.GiorniPrecedenti != null && (EventoCorrente.SottoTipo == "P" || EventoCorrente.SottoTipo == "R" || EventoCorrente.SottoTipo == "V6" || EventoCorrente.SottoTipo == "V7" || EventoCorrente.SottoTipo == "V8")) cecEvento.DataInizio = cecEvento.DataInizio.Value.AddDays(EventoCorrente.GiorniPrecedenti.Value * -1);
								cecEvento.GiorniIndennizzati = 0;
								cecEvento.GiorniNonIndennizzati = 0;
								cecEvento.GiorniIndennizzati = 0;
								cecEvento.AssenzaLavoro = 0;
							}

							// DataFine moves forward each day, so when the band changes the
							// previous row ends on the last day that was in it.
							cecEvento.DataFine = dataLoop;
							decimal ore = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop);
							decimal mancatoLavoro = 0;
							bool festivo = LibreriaPaghe.Varie.GiornoFestivo(dataLoop, AttivitaCorrente.GiornoPatrono);
							// Only days with scheduled hours count as absence. On working days
							// hourly pay ("O") adds the hours and other pay types add one day; on
							// holidays only monthly pay ("M") adds a day.
							if(ore != 0)
							{
								if (!festivo)
								{
									if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
									{
										cecEvento.AssenzaLavoro += ore;
									}
									else
									{
										cecEvento.AssenzaLavoro++;
										if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
										{
											// For monthly pay in a period outside the current
											// month, MancatoLavoro is recomputed each day from the
											// period's own minimi and coefficient. For example,
											// RetribuzioneGiornaliera 50, AssenzaLavoro 3 and
											// coefficient 26/22 give 177.27.
											if (dInizio.Month != MeseCorrente || dInizio.Year != AnnoCorrente) cecEvento.MancatoLavoro = Math.Round(minimi.RetribuzioneGiornaliera * cecEvento.AssenzaLavoro.Value * coefficienteCorrezioneMese, 2);
										}
									}
								}
								else
								{
									if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") cecEvento.AssenzaLavoro++;
								}
							}


							// Only bands with an ente percentage count indemnified days. "I"
							// leaves out only a day that is both a holiday and a Sunday, and "M"
							// counts days only for the maternity subtype. "O" leaves out holidays,
							// Sundays and, for mixed vertical part-time, days with no hours. Any
							// other TipoMalattia counts no days, so the amount below stays 0.
							if (tempEvento.PercentualeEnte != 0)
							{
								switch (DipendenteCorrente.Qualifica.TipoMalattia)
								{
									case "I":
										if (festivo && dataLoop.DayOfWeek == DayOfWeek.Sunday)
										{
											cecEvento.GiorniNonIndennizzati++;
										}
										else
										{
											cecEvento.GiorniIndennizzati++;
										}
										break;
									case "M":
										if (EventoCorrente.SottoTipo == "M")
										{
											if (festivo && dataLoop.DayOfWeek == DayOfWeek.Sunday)
											{
												cecEvento.GiorniNonIndennizzati++;
											}
											else
											{
												cecEvento.GiorniIndennizzati++;
											}
										}
										break;
									case "O":
										bool dNonIndennizzato;
										if (festivo || dataLoop.DayOfWeek == DayOfWeek.Sunday)
											dNonIndennizzato = true;
										else
										{
											if (DipendenteCorrente.swPercentualeParttimeVerticaleMisto) dNonIndennizzato = (LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop) == 0);
											else dNonIndennizzato = false;
										}
										if (dNonIndennizzato)
										{
											cecEvento.GiorniNonIndennizzati++;
										}
										else
										{
											cecEvento.GiorniIndennizzati++;
											if (giorniNonApplicazione != 0 && eventoDaGiorno > giorniNonApplicazione)
											{
												if (cecEvento.GiorniIndennizzatiINPS == null) cecEvento.GiorniIndennizzatiINPS = 0;
												cecEvento.GiorniIndennizzatiINPS++;
											}
										}
										break;
								}
								// The maternity 30 percent band is paid on QuotaGiornaliera; every
								// other band uses ImportoGiornaliero times the band percentage.
								if (EventoCorrente.SottoTipo == "M" && tempEvento.PercentualeEnte == (decimal)30)
								{
									mancatoLavoro = Math.Round(EventoCorrente.QuotaGiornaliera.Value * tempEvento.PercentualeEnte / 100, 2);
								}
								else
								{
									bool altro01 = false;
									// For subtypes O, P and V7, altro01 stays true only when
									// NucleoFamiliare shows no dependent spouse, children or
									// others in the month. In that case the daily amount is cut to
									// two fifths: ImportoGiornaliero 60 at 50 percent gives 12.00
									// instead of 30.00.
									if (EventoCorrente.SottoTipo == "O" || EventoCorrente.SottoTipo == "P" || EventoCorrente.SottoTipo == "V7")
									{
										altro01 = true;
										var nucleofamiliare = new NucleoFamiliare(DipendenteCorrente.Anagrafica.Id, AnnoCorrente, MeseCorrente, CedolinitipiCorrente.AACertificazione);
										if (nucleofamiliare.swCaricoConiugeMese == true) altro01 = false;
										if (nucleofamiliare.CaricoFigliMese != 0 || nucleofamiliare.CaricoAltriMese != 0) altro01 = false;
									}
									if(altro01 == true)
                                    {
										mancatoLavoro = Math.Round(EventoCorrente.ImportoGiornaliero.Value * tempEvento.PercentualeEnte * 2 / 5 / 100, 2);
                                        // Indemnity codes 1 and 3 move up by one on the row. Once
                                        // moved, the code no longer matches, so the increase
                                        // happens only once per row.
                                        if (cecEvento.CodiceIndennita == 1 || cecEvento.CodiceIndennita == 3)
                                        {
											cecEvento.CodiceIndennita++;
										}
									}
									else
									{
										mancatoLavoro = Math.Round(EventoCorrente.ImportoGiornaliero.Value * tempEvento.PercentualeEnte / 100, 2);
									}
								}
								// The amount is the daily value times the row's running day count,
								// recomputed each day, so after the row's last day it holds the
								// row total. For example, 30.00 for 12 days gives 360.00.
								cecEvento.ImportoIndennita = mancatoLavoro * cecEvento.GiorniIndennizzati;
								if (cecEvento.ImportoIndennita != 0)
								{
									//gestione carico ente per edili
									if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null)
									{
										// DifferenzeAccredito is a short: the cast drops the
										// decimals, and a value outside the short range throws
										// OverflowException.
										cecEvento.DifferenzeAccredito = (short)cecEvento.ImportoIndennita;
									}
									else
									{
										cecEvento.DifferenzeAccredito = (short)cecEvento.ImportoIndennita;
										if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != null)
										{
											// Outside the construction case the amount is grossed
											// up by 100 / (100 − CtrLavoratore). For example,
											// 360.00 with CtrLavoratore 10 gives 400.00.
											decimal divCtr = (decimal)100 / (100 - DipendenteCorrente.Qualifica.Contributi.CtrLavoratore.Value);
											cecEvento.DifferenzeAccredito = (short)Math.Round(cecEvento.ImportoIndennita.Value * divCtr, 2);
										}
									}
								}
							}
							// CalcoloIntegrazione runs on every day, including days in bands
							// without an ente percentage, and receives the period's minimi and
							// coefficient.
							this.CalcoloIntegrazione("M", cecEvento, tempEvento, minimi, coefficienteCorrezioneMese);
						}

						if(EventoCorrente.SottoTipo == "M")
                        {
							// For maternity, imp110 sums the indemnity of code-5 rows across all
							// of ListaCalcoli. The list grows across periods, so this block runs
							// again after each period on the total so far.
							decimal imp110 = FunzioniNumeriche.ToDecimal(EventoCorrente.ListaCalcoli.Where(z => z.CodiceIndennita == 5).Select(x => x.ImportoIndennita).Sum());
							if (imp110 != 0)
                            {
								// The code-5 total, added to what the provider reports as already
								// indemnified for the event, is capped by
								// DatiVigenti.LimiteMaternitaEnte, and the first row gets the part
								// that fits. With limit 1000, previous 800 and imp110 300,
								// MaternitaDlgs151 is 200. With previous 1000 or more it is 0, and
								// under the limit it is the full 300.
								decimal appoggioTot = provider.CalcolaTotaleIndennizzato(EventoCorrente.Id, AnnoCorrente, MeseCorrente) + imp110;
								if(appoggioTot > DatiVigenti.LimiteMaternitaEnte)
                                {
									EventoCorrente.ListaCalcoli[0].MaternitaDlgs151 = 0;
									decimal appoggioTot2 = appoggioTot - imp110;
									if (appoggioTot2 < DatiVigenti.LimiteMaternitaEnte)
									{
										EventoCorrente.ListaCalcoli[0].MaternitaDlgs151 = DatiVigenti.LimiteMaternitaEnte - appoggioTot2;
									}
								}
								else
                                {
									EventoCorrente.ListaCalcoli[0].MaternitaDlgs151 = imp110;
								}
							}
						}
						else
						{
							// When indLimite holds, every row with a non-zero indemnity gets
							// ImportoIndennita set to null and a message is shown. This happens
							// after each period in which such rows remain.
							if(indLimite && EventoCorrente.SottoTipo != "M" && EventoCorrente.ListaCalcoli.Count(x => !FunzioniNumeriche.IsNullOrZero(x.ImportoIndennita)) != 0)
                            {
								foreach(var currentCalcoli in EventoCorrente.ListaCalcoli.Where(x => !FunzioniNumeriche.IsNullOrZero(x.ImportoIndennita)))
                                {
									currentCalcoli.ImportoIndennita = null;
								}
								System.Windows.MessageBox.Show("Azzeramento indennità carico ente per lavoratori dello spettacolo a tempo determinato! Richiedere il pagamento diretto dell'INPS!");
							}
						}

						// A negative ImportoIntegrazione is added, truncated to whole units, to
						// DifferenzeAccredito: 400 and −12.70 give 388. A null DifferenzeAccredito
						// stays null, because nullable addition with null yields null. The loop
						// covers every row in the list after each period.
						foreach (var currentCalcoli in EventoCorrente.ListaCalcoli)
						{
							if (!FunzioniNumeriche.IsNullOrZero(currentCalcoli.ImportoIntegrazione) && currentCalcoli.ImportoIntegrazione < 0)
							{
								int? accrservappoggio = currentCalcoli.DifferenzeAccredito;
								int imp = (short)currentCalcoli.ImportoIntegrazione.Value;
								currentCalcoli.DifferenzeAccredito = (short?)(accrservappoggio + imp);
							}
						}

						// Construction contracts with a CassaEdile also run CalcoloEventoEdilizia
						// for the period, except for maternity and when the fund's IdProvincia is
						// 39.
						if (DipendenteCorrente.Contratto.swEdilizia && EventoCorrente.SottoTipo != "M" && DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
						{
							if (DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia != 39) CalcoloEventoEdilizia(dInizio, dFine);
						}
					}
					break;

                case "I":
					// Type "I" uses the same period walk as "M" with its own bands. Days 1 to 3
					// carry no ente percentage, days 4 to 90 are paid at 60 percent (code 80) and
					// later days at 75 percent (code 81). Construction contracts add deduction
					// codes and use other integration codes. Only subtype "R" adds
					// GiorniPrecedenti to the day number.
					EventoCorrente.ListaCalcoli.Clear();
					cecEvento = null;
					listaPeriodiCheck = ControlloDateEventi();
					if (listaPeriodiCheck.Count() == 0) return;
					foreach (var currentPeriodo in listaPeriodiCheck)
					{
						List<PeriodoEvento> listaPeriodiEvento = new List<PeriodoEvento>();
						DateTime dInizio, dFine;
						dInizio = currentPeriodo.DataInizio;
						dFine = currentPeriodo.DataFine;
						var annoP = dInizio.Year;
						var meseP = dInizio.Month;
						var minimi = DipendenteCorrente.Minimi;
						coefficienteCorrezioneMese = DipendenteCorrente.CoefficienteMensilizzazioneGiorni;
						// As in the "M" branch, a period outside the current month gets minimi and
						// a coefficient computed for its own month and year.
						if (meseP != MeseCorrente || annoP != AnnoCorrente)
						{
							int? provcassa = AttivitaCorrente.ProvinciaSede;
							if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null) provcassa = DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia;
							int? idvar = provider.CercaIdVarianteDipendenteMP(DipendenteCorrente.IdRapportoLavoro, meseP, annoP);
							minimi = CalcolaMinimi.Calcola(idvar.Value, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.RetribuzioneCassaEdile, annoP, meseP, provcassa);
							DateTime datainizioE = new DateTime(annoP, meseP, 1);
							DateTime datafineE = datainizioE.AddMonths(1).AddDays(-1);
							DateTime datascorre = datainizioE;
							decimal giorni = 0;

							for (; datascorre <= datafineE;)
							{
								decimal ore = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, datascorre);
								if (ore != 0) giorni++;
								datascorre = datascorre.AddDays(1);
							}
							coefficienteCorrezioneMese = 1;
							if (DipendenteCorrente.Contratto.DivisoreGiornaliero != null && giorni != 0) coefficienteCorrezioneMese = DipendenteCorrente.Contratto.DivisoreGiornaliero.Value / giorni;
						}

						if (DipendenteCorrente.Contratto.swEdilizia)
						{
							listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 3, PercentualeEnte = 0, PercentualeAzienda = 0, CodiceIntegrazione = 61, CodiceTrattenuta = 71 });
							listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 90, PercentualeEnte = 60, PercentualeAzienda = 0, CodiceIndennita = 80, CodiceIntegrazione = 62, CodiceTrattenuta = 72 });
							listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 9999, PercentualeEnte = 75, PercentualeAzienda = 0, CodiceIndennita = 81, CodiceIntegrazione = 63, CodiceTrattenuta = 73 });
						}
						else
						{
							listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 3, PercentualeEnte = 0, PercentualeAzienda = 0, CodiceIntegrazione = 66 });
							listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 90, PercentualeEnte = 60, PercentualeAzienda = 0, CodiceIndennita = 80, CodiceIntegrazione = 67 });
							listaPeriodiEvento.Add(new PeriodoEvento { FinoA = 9999, PercentualeEnte = 75, PercentualeAzienda = 0, CodiceIndennita = 81, CodiceIntegrazione = 68 });
						}

						this.AggiungiIntegrazione("I", ref listaPeriodiEvento);
						for (var dataLoop = dInizio; dataLoop <= dFine; dataLoop = dataLoop.AddDays(1))
						{
							eventoDaGiorno = dataLoop.Subtract(EventoCorrente.DataInizio).Days + 1;
							if (EventoCorrente.GiorniPrecedenti != null && EventoCorrente.SottoTipo == "R") eventoDaGiorno += EventoCorrente.GiorniPrecedenti.Value;
							PeriodoEvento tempEvento = (from x in listaPeriodiEvento
														where x.FinoA >= eventoDaGiorno
														select x).First();

							if (currentEventoTemp == null || tempEvento != currentEventoTemp)
							{
								currentEventoTemp = tempEvento;
								cecEvento = new Cedolinieventicalcoli();
								if (tempEvento.CodiceIndennita != 0) cecEvento.CodiceIndennita = tempEvento.CodiceIndennita;
								if (tempEvento.CodiceIntegrazione != 0) cecEvento.CodiceIntegrazione = tempEvento.CodiceIntegrazione;
								if (tempEvento.CodiceTrattenuta != 0) cecEvento.CodiceTrattenuta = tempEvento.CodiceTrattenuta;
								EventoCorrente.ListaCalcoli.Add(cecEvento);
								// Unlike the "M" branch, the row start is dataLoop directly, with
								// no GiorniPrecedenti adjustment.
								cecEvento.DataInizio = dataLoop;
								cecEvento.GiorniIndennizzati = 0;
								cecEvento.GiorniNonIndennizzati = 0;
								cecEvento.GiorniIndennizzati = 0;
								cecEvento.AssenzaLavoro = 0;
							}
							cecEvento.DataFine = dataLoop;

							//ore lavorate nel giorno del dipendente
							decimal ore = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop);
							decimal mancatoLavoro = 0;
							bool festivo = LibreriaPaghe.Varie.GiornoFestivo(dataLoop, AttivitaCorrente.GiornoPatrono);
							//aggiornamento giornate lavorate con contatore
							if (ore != 0)
							{
								// Here a holiday with hours still counts as absence for
								// construction contracts with TipoMalattia "O".
								if (!festivo || (festivo && DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O"))
								{
									if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
									{
										cecEvento.AssenzaLavoro += ore;
									}
									else
									{
										cecEvento.AssenzaLavoro++;
										if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
										{
											if (dInizio.Month != MeseCorrente || dInizio.Year != AnnoCorrente) cecEvento.MancatoLavoro = Math.Round(minimi.RetribuzioneGiornaliera * cecEvento.AssenzaLavoro.Value * coefficienteCorrezioneMese, 2);
										}
									}
								}
								else
								{
									if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") cecEvento.AssenzaLavoro++;
								}
							}

							//calcolo indennità
							if (tempEvento.PercentualeEnte != 0)
							{
								// Every day in a paid band counts as indemnified, holidays and
								// Sundays included. The amount is ImportoGiornaliero times the
								// band percentage times the running count: 60 at 60 percent for 5
								// days gives 180.00.
								cecEvento.GiorniIndennizzati++;
								mancatoLavoro = Math.Round(EventoCorrente.ImportoGiornaliero.Value * tempEvento.PercentualeEnte / 100, 2);
								cecEvento.ImportoIndennita = mancatoLavoro * cecEvento.GiorniIndennizzati;
								if (cecEvento.ImportoIndennita != 0)
								{
									//gestione carico ente per edili
									if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null)
									{
										cecEvento.DifferenzeAccredito = (short)cecEvento.ImportoIndennita;
									}
									else
									{
										cecEvento.DifferenzeAccredito = (short)cecEvento.ImportoIndennita;
										if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != null)
										{
											decimal divCtr = (decimal)100 / (100 - DipendenteCorrente.Qualifica.Contributi.CtrLavoratore.Value);
											cecEvento.DifferenzeAccredito = (short)Math.Round(cecEvento.ImportoIndennita.Value * divCtr, 2);
										}
									}
								}
							}

							this.CalcoloIntegrazione("I", cecEvento, tempEvento, minimi, coefficienteCorrezioneMese);
							// For construction with TipoMalattia "O", each of the first three
							// event days adds one to GiorniCarenzaInfortunio.
							// ImportoCarenzaInfortunio is set to 60 percent of a sixth of the
							// weekly pay at the hourly minimum: 12 per hour and 40 weekly hours
							// give 48.00. The amount is overwritten, not added, on each of those
							// days.
							if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O")
							{
								if (eventoDaGiorno <= 3)
								{
									cecEvento.GiorniCarenzaInfortunio = FunzioniNumeriche.AggiungiValore(cecEvento.GiorniCarenzaInfortunio, 1);
									cecEvento.ImportoCarenzaInfortunio = Math.Round(minimi.RetribuzioneOraria * DipendenteCorrente.OreSettimanali / 6 * 60 / 100, 2);
								}
							}
						}

						// CalcoloEventoEdilizia runs for every period of a construction contract,
						// with no province check in this branch.
						if (DipendenteCorrente.Contratto.swEdilizia) CalcoloEventoEdilizia(dInizio, dFine);
					}
					break;

                case "C":
					// Type "C": the out overload of ControlloDateEventi returns false on failed
					// dates and otherwise gives the range in d1 and d2. Subtype "A" clears
					// swAnticipato, which type "D" sets.
					if (!ControlloDateEventi(out d1, out d2))return;
					EventoCorrente.ListaCalcoli.Clear();
					if (EventoCorrente.SottoTipo == "A") EventoCorrente.swAnticipato = false;
					decimal cig;
					// For subtype "C" with swAnteDlgs1482015, the hourly rate is
					// ImponibileIndennita over OreContrattuali times a coefficient chosen by
					// AnnoCorrente. For the latest years it also depends on swEscludi10:
					// CoefficienteCig60 when set, CoefficienteCig70 otherwise. A null
					// ImponibileIndennita stops here with an empty list and no save.
					if (EventoCorrente.SottoTipo == "C" && EventoCorrente.swAnteDlgs1482015 == true)
					{
						if (EventoCorrente.ImponibileIndennita == null) return;
						if (AnnoCorrente <= 2013)
						{
							cig = Math.Round(EventoCorrente.ImponibileIndennita.Value / DipendenteCorrente.OreContrattuali * DipendenteCorrente.CoefficienteCig, 2);
						}
						else if (AnnoCorrente == 2014)
						{
							cig = Math.Round(EventoCorrente.ImponibileIndennita.Value / DipendenteCorrente.OreContrattuali * DipendenteCorrente.CoefficienteCig70, 2);
						}
						else if (AnnoCorrente == 2015)
						{
							cig = Math.Round(EventoCorrente.ImponibileIndennita.Value / DipendenteCorrente.OreContrattuali * DipendenteCorrente.CoefficienteCig70, 2);
						}
						else
						{
							if (EventoCorrente.swEscludi10 == true)
							{
								cig = Math.Round(EventoCorrente.ImponibileIndennita.Value / DipendenteCorrente.OreContrattuali * DipendenteCorrente.CoefficienteCig60, 2);
							}
							else
							{
								cig = Math.Round(EventoCorrente.ImponibileIndennita.Value / DipendenteCorrente.OreContrattuali * DipendenteCorrente.CoefficienteCig70, 2);
							}
						}
					}
					else
					{
						// Otherwise three hourly caps come from the monthly DatiVigenti limits
						// divided by OreRetribuibiliMese and scaled by the part-time percentage.
						// For example, MassimaleCig1 1000 over 173 hours gives 5.78, and at 50
						// percent part-time 2.89.
						decimal appoggiomassimale1 = Math.Round(DatiVigenti.MassimaleCig1 / DipendenteCorrente.OreRetribuibiliMese, 2);
						decimal appoggiomassimale2 = Math.Round(DatiVigenti.MassimaleCig2 / DipendenteCorrente.OreRetribuibiliMese, 2);
						decimal appoggiomassimale3 = Math.Round(DatiVigenti.LimiteMassimaleCig2 / DipendenteCorrente.OreRetribuibiliMese, 2);
						if (DipendenteCorrente.PercentualePartTime != 100)
						{
							appoggiomassimale1 = Math.Round(DatiVigenti.MassimaleCig1 * DipendenteCorrente.PercentualePartTime / 100 / DipendenteCorrente.OreRetribuibiliMese, 2);
							appoggiomassimale2 = Math.Round(DatiVigenti.MassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100 / DipendenteCorrente.OreRetribuibiliMese, 2);
							appoggiomassimale3 = Math.Round(DatiVigenti.LimiteMassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100 / DipendenteCorrente.OreRetribuibiliMese, 2);
						}

						// For construction, "IE" and "IL" contracts on subtype "M", the first two
						// caps are raised by 20 percent.
						if ((DipendenteCorrente.Contratto.swEdilizia || DipendenteCorrente.Contratto.Settore.Tipo == "IE" || DipendenteCorrente.Contratto.Settore.Tipo == "IL") && EventoCorrente.SottoTipo == "M")
						{
							appoggiomassimale1 = Math.Round(appoggiomassimale1 * (decimal)1.2, 2);
							appoggiomassimale2 = Math.Round(appoggiomassimale2 * (decimal)1.2, 2);
						}

						// checkmassimale picks the cap applied at the end: 2 when the pay exceeds
						// the third limit, which selects appoggiomassimale2; otherwise
						// appoggiomassimale1.
						var checkmassimale = 1;
						cig = DipendenteCorrente.Minimi.RetribuzioneOraria;

						// Construction with TipoMalattia "O" and an EnteEdile starts from the
						// hourly minimum times 1.2345 and compares that hourly figure with the
						// hourly third limit.
						if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null)
						{
							cig = Math.Round(cig * (decimal)1.2345, 2);
							if (cig > appoggiomassimale3) checkmassimale = 2;
						}
						else
						{
							// Other contracts compare a monthly figure instead. The third limit is
							// taken back to monthly and scaled by part-time. The monthly minimum
							// gains RateoAggiuntivo over 12 plus the rateo of months above 12.
							// Part-time pay is brought to full time (1000 at 50 percent gives
							// 2000), and the hourly base is that amount over OreContrattuali.
							appoggiomassimale3 = DatiVigenti.LimiteMassimaleCig2;
							if (DipendenteCorrente.PercentualePartTime != 0) appoggiomassimale3 = Math.Round(DatiVigenti.LimiteMassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100, 2);
							decimal retmensile = DipendenteCorrente.Minimi.RetribuzioneMensile;
							if (DipendenteCorrente.Rapportolavorovarianti.RateoAggiuntivo != null) retmensile = retmensile + (decimal)DipendenteCorrente.Rapportolavorovarianti.RateoAggiuntivo.Value / 12;
							if (DipendenteCorrente.Contratto.NumeroMensilita != null && DipendenteCorrente.Contratto.NumeroMensilita > 12) retmensile = retmensile + DipendenteCorrente.Minimi.RetribuzioneRateo * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12);
							if (DipendenteCorrente.PercentualePartTime != 0 && DipendenteCorrente.PercentualePartTime != 100) retmensile = FunzioniNumeriche.Arrotonda(retmensile * 100 / DipendenteCorrente.PercentualePartTime, 2);
							if (retmensile > appoggiomassimale3) checkmassimale = 2;
							cig = Math.Round(retmensile / DipendenteCorrente.OreContrattuali, 2);
						}
						// The hourly base is multiplied by the fixed factor 0.75328 before the cap
						// is applied, so the cap limits the final rate.
						cig = FunzioniNumeriche.Arrotonda(cig * (decimal)0.75328, 2);
						if (checkmassimale == 2)
						{
							if (cig > appoggiomassimale2) cig = appoggiomassimale2;
						}
						else
						{
							if (cig > appoggiomassimale1) cig = appoggiomassimale1;
						}

					}
					// Each subtype gets one row with its indemnity code, and the amount is the
					// rate times OreIndennita. A null OreIndennita leaves ImportoIndennita null.
					switch (EventoCorrente.SottoTipo)
					{
						case "D":
						case "S":
							cecEvento = new Cedolinieventicalcoli { CodiceIndennita = 132 };
							break;
						case "C":
							cecEvento = new Cedolinieventicalcoli { CodiceIndennita = 133 };
							break;
						case "M":
							cecEvento = new Cedolinieventicalcoli { CodiceIndennita = 137 };
							break;
						default:
							cecEvento = new Cedolinieventicalcoli { CodiceIndennita = 131 };
							break;
					}
					EventoCorrente.ListaCalcoli.Add(cecEvento);
					cecEvento.DataInizio = d1;
					cecEvento.DataFine = d2;
					cecEvento.ImportoIndennita = cig * EventoCorrente.OreIndennita;
					// The same pre-reform case also carries integration code 134 with an accrued
					// share: ImponibileIndennita over 12, over OreContrattuali, times the hours
					// and the year's coefficient. With more than 13 monthly payments the share is
					// multiplied by the months above 12, so 14 payments double it and 13 keep it
					// unchanged.
					if (EventoCorrente.SottoTipo == "C" && EventoCorrente.swAnteDlgs1482015 == true)
					{
						cecEvento.CodiceIntegrazione = 134;
						if (AnnoCorrente <= 2013)
						{
							EventoCorrente.RateiIndennita = Math.Round(EventoCorrente.ImponibileIndennita.Value / 12 / DipendenteCorrente.OreContrattuali * EventoCorrente.OreIndennita.Value * DipendenteCorrente.CoefficienteCig, 2);
						}
						else if (AnnoCorrente == 2014)
						{
							EventoCorrente.RateiIndennita = Math.Round(EventoCorrente.ImponibileIndennita.Value / 12 / DipendenteCorrente.OreContrattuali * EventoCorrente.OreIndennita.Value * DipendenteCorrente.CoefficienteCig70, 2);
						}
						else if (AnnoCorrente == 2015)
						{
							EventoCorrente.RateiIndennita = Math.Round(EventoCorrente.ImponibileIndennita.Value / 12 / DipendenteCorrente.OreContrattuali * EventoCorrente.OreIndennita.Value * DipendenteCorrente.CoefficienteCig70, 2);
						}
						else
						{
							if (EventoCorrente.swEscludi10 == true)
							{
								EventoCorrente.RateiIndennita = Math.Round(EventoCorrente.ImponibileIndennita.Value / 12 / DipendenteCorrente.OreContrattuali * EventoCorrente.OreIndennita.Value * DipendenteCorrente.CoefficienteCig60, 2);
							}
							else
							{
								EventoCorrente.RateiIndennita = Math.Round(EventoCorrente.ImponibileIndennita.Value / 12 / DipendenteCorrente.OreContrattuali * EventoCorrente.OreIndennita.Value * DipendenteCorrente.CoefficienteCig70, 2);
							}
						}

						if (DipendenteCorrente.Contratto.NumeroMensilita != null && DipendenteCorrente.Contratto.NumeroMensilita > 13)
						{
							EventoCorrente.RateiIndennita = EventoCorrente.RateiIndennita * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12);
						}
						cecEvento.ImportoIntegrazione = Math.Round(EventoCorrente.RateiIndennita.Value, 2);
						cecEvento.MoltiplicatoreIntegrazione = uno;
					}
					// ipr scales the theoretical monthly pay to the yearly number of payments: 14
					// payments give 14000, so ipr / 12000 is 14/12. Construction with TipoMalattia
					// "O" and an EnteEdile is fixed at 12/12. A null NumeroMensilita makes .Value
					// throw before that override.
					int ipr = (int)(DipendenteCorrente.Contratto.NumeroMensilita.Value * 1000);
					if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null) ipr = 12000;
					var retTeorica = CedolinoCorrente.RetribuzioneTeorica.Value;
					DateTime iniziomese, finemese;
					InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out iniziomese, out finemese);
					// The theoretical pay is rebuilt from the minimums in two cases: when
					// Decorrenza is after the month start, or when the end date is before the
					// month end. DataLicenziamento is used as the end date when set, otherwise the
					// variant's DataFine. The result is rounded to whole units.
					DateTime? datafineperretribuzioneteor = DipendenteCorrente.Rapportolavorovarianti.DataFine;
					if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.DataLicenziamento)) datafineperretribuzioneteor = DipendenteCorrente.DataLicenziamento;
					if (DipendenteCorrente.Rapportolavorovarianti.Decorrenza > iniziomese || (datafineperretribuzioneteor != null && datafineperretribuzioneteor < finemese))
					{
						if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") retTeorica = DipendenteCorrente.Minimi.RetribuzioneMensile;
						else
						{
							retTeorica = DipendenteCorrente.Minimi.RetribuzioneOraria * DipendenteCorrente.Contratto.DivisoreOrario.Value;
							if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null)
							{
								var coefCorreEdile = 1.2345M + DipendenteCorrente.Buffer[104] / 100;
								retTeorica *= coefCorreEdile;
							}
						}
						retTeorica = Math.Round(retTeorica, 0);
					}

					// DifferenzeAccredito is the theoretical pay spread over the year, turned into
					// an hourly rate, times the hours and times DivisoreOrario over Buffer[113].
					// For example, 1800 with 14 payments is 2100; over DivisoreOrario 173 that is
					// about 12.14, and times 10 hours about 121.39 before the last factor.
					var appoggio = retTeorica;
					appoggio = (appoggio * ipr / 12000);
					appoggio /= DipendenteCorrente.Contratto.DivisoreOrario.Value;
					appoggio *= eventocorrente.OreIndennita.Value;
					appoggio *= (DipendenteCorrente.Contratto.DivisoreOrario.Value / DipendenteCorrente.Buffer[113]);
					cecEvento.DifferenzeAccredito = (short)Math.Round(appoggio, 2);
					cecEvento.AssenzaLavoro = EventoCorrente.OreIndennita;
					break;

				case "P":
					if (!ControlloDateEventi(out d1, out d2))return;
					// Type "P": appoggiop is ImportoGiornaliero over OreLavorabiliMedieMP, or 0
					// when that is null or zero, so the subtypes that use appoggiop then get a
					// zero amount.
					decimal appoggiop = 0;

					if(!FunzioniNumeriche.IsNullOrZero(EventoCorrente.OreLavorabiliMedieMP))
					{
						appoggiop = EventoCorrente.ImportoGiornaliero.Value / EventoCorrente.OreLavorabiliMedieMP.Value;
					}

					// The listed subtypes require CodiceFiscaleFamiliare. The check runs after the
					// date check and stops before any row is created.
					bool checkCodFamiliare = false;
					switch (EventoCorrente.SottoTipo)
                    {
						case "1":
						case "3":
						case "8":
						case "9":
						case "11":
						case "12":
						case "13":
						case "14":
						case "15":
						case "16":
						case "17":
						case "18":
						case "19":
						case "20":
						case "21":
						case "22":
						case "23":
						case "24":
						case "25":
						case "26":
						case "27":
						case "28":
						case "29":
							checkCodFamiliare = true;
							break;
						default:
							break;
					}
					if(checkCodFamiliare == true && string.IsNullOrEmpty(EventoCorrente.CodiceFiscaleFamiliare))
					{
						System.Windows.MessageBox.Show("Manca il codice fiscale del familiare, obbligatorio per questo tipo di evento.", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
						return;
					}


					EventoCorrente.ListaCalcoli.Clear();
					cecEvento = new Cedolinieventicalcoli();
					EventoCorrente.ListaCalcoli.Add(cecEvento);
					cecEvento.DataInizio = d1;
					cecEvento.DataFine = d2;
					cecEvento.AssenzaLavoro = EventoCorrente.OreIndennita;
					// Subtypes 5 and 8 keep OreIndennita as AssenzaLavoro; all others recount it
					// day by day from the schedule.
					if (EventoCorrente.SottoTipo != "5" && EventoCorrente.SottoTipo != "8")
					{
						cecEvento.AssenzaLavoro = 0;
						cecEvento.GiorniIndennizzati = 0;
						for (var dataLoop = d1; dataLoop <= d2; dataLoop = dataLoop.AddDays(1))
						{
							decimal ore = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop);

							if (ore != 0)
							{
								// Subtype "1" counts 2 for a day of at least 6 hours on a working
								// day and nothing on a holiday; shorter days count 1 even on
								// holidays. For example, five 8-hour weekdays give 10, which a
								// twin birth doubles below.
								if (EventoCorrente.SottoTipo == "1" && ore >= 6)
								{
									if (!LibreriaPaghe.Varie.GiornoFestivo(dataLoop))
									{
										cecEvento.AssenzaLavoro += due;
									}
								}
								else
								{
									cecEvento.AssenzaLavoro++;
								}
							}
							// Subtypes 9, 11, 12 and 13 leave out holidays, Sundays and mixed
							// vertical part-time days with no hours. Subtypes 23, 25, 27 and 29
							// follow TipoMalattia: "I" and "M" leave out only a day that is both
							// holiday and Sunday, or a part-time day with no hours. Other subtypes
							// keep GiorniIndennizzati at 0 from this loop.
							switch (EventoCorrente.SottoTipo)
							{
								case "9":
								case "11":
								case "12":
								case "13":
									var dindennizzato = LibreriaPaghe.Varie.GiornoFestivo(dataLoop, AttivitaCorrente.GiornoPatrono);
									if ((dindennizzato || dataLoop.DayOfWeek == DayOfWeek.Sunday) || (DipendenteCorrente.swPercentualeParttimeVerticaleMisto && LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop) == 0))
									{
										cecEvento.GiorniNonIndennizzati++;
									}
									else
									{
										cecEvento.GiorniIndennizzati++;
									}
									break;

								case "23":
								case "25":
								case "27":
								case "29":
									dindennizzato = LibreriaPaghe.Varie.GiornoFestivo(dataLoop, AttivitaCorrente.GiornoPatrono);
									switch (DipendenteCorrente.Qualifica.TipoMalattia)
									{
										case "I":
											if ((dindennizzato && dataLoop.DayOfWeek == DayOfWeek.Sunday) || (DipendenteCorrente.swPercentualeParttimeVerticaleMisto && LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop) == 0))
											{
												cecEvento.GiorniNonIndennizzati++;
											}
											else
											{
												cecEvento.GiorniIndennizzati++;
											}
											break;
										case "M":
											if ((dindennizzato && dataLoop.DayOfWeek == DayOfWeek.Sunday) || (DipendenteCorrente.swPercentualeParttimeVerticaleMisto && LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop) == 0))
											{
												cecEvento.GiorniNonIndennizzati++;
											}
											else
											{
												cecEvento.GiorniIndennizzati++;
											}
											break;
										case "O":
											if (dindennizzato || dataLoop.DayOfWeek == DayOfWeek.Sunday)
                                            {
												dindennizzato = true;
                                            }
                                            else
                                            {
                                                if (DipendenteCorrente.swPercentualeParttimeVerticaleMisto)
                                                {
													dindennizzato = (LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop) == 0);
												}
                                                else
                                                {
													dindennizzato = false;
												}
                                            }
											if (dindennizzato)
											{
												cecEvento.GiorniNonIndennizzati++;
											}
											else
											{
												cecEvento.GiorniIndennizzati++;
											}
											break;
									}
									break;
							}
						}
						// For one fixed fiscal code or licence "834", the counted hours are
						// offered in a dialog. Cancelling or leaving it empty returns with the row
						// in ListaCalcoli and nothing saved.
						if (DipendenteCorrente.Anagrafica.CodiceFiscale == "XXXXXX00X00X000X" || InfoGlobali.LicenzaUso == "834")
						{
							var pn3 = new Controlli.InputBox("Numero Ore", TipoTexbox.Decimale, 4);
							pn3.Valore = cecEvento.AssenzaLavoro;
							if (!pn3.ShowDialog()) return;
							if (pn3.Valore == null) return;
							cecEvento.AssenzaLavoro = (decimal)pn3.Valore;
						}
					}
					switch (EventoCorrente.SottoTipo)
					{
						case "1":
							// Twins double the hours. GiorniIndennizzati takes the whole part of
							// the hours. Unless the licence is "422", the hourly rate adds the
							// rateo of months above 12 divided by DivisoreOrario.
							// DifferenzeAccredito is the hours as a percentage of OreSettimanali,
							// so 10 of 40 give 25.
							if (EventoCorrente.swPartoGemellare == true)
							{
								cecEvento.AssenzaLavoro = cecEvento.AssenzaLavoro * due;
							}
							if (EventoCorrente.swNonRetribuito == false)
							{
								cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
								var retOra = DipendenteCorrente.Minimi.RetribuzioneOraria;
								if (InfoGlobali.LicenzaUso != "422" && !FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Contratto.NumeroMensilita))
								{
									decimal appoggio3 = DipendenteCorrente.Minimi.RetribuzioneRateo * ((int)DipendenteCorrente.Contratto.NumeroMensilita - 12);
									retOra = DipendenteCorrente.Minimi.RetribuzioneOraria + FunzioniNumeriche.Arrotonda(appoggio3 / DipendenteCorrente.Contratto.DivisoreOrario.Value, 2);
								}
								cecEvento.ImportoIndennita = retOra * cecEvento.GiorniIndennizzati;
								cecEvento.CodiceIndennita = 104; //importo diretto ente
							}
							cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * 100 / DipendenteCorrente.OreSettimanali);
							EventoCorrente.OreIndennita = cecEvento.AssenzaLavoro;
							break;

						case "2":
							if (EventoCorrente.swNonRetribuito == false)
							{
								cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
								// 30 percent of ImportoGiornaliero per counted unit; nullable
								// multiplication gives null when ImportoGiornaliero is null.
								cecEvento.ImportoIndennita = (EventoCorrente.ImportoGiornaliero * trenta / cento * cecEvento.GiorniIndennizzati);
								cecEvento.CodiceIndennita = 112; //importo diretto ente
							}
							cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * 100 / DipendenteCorrente.OreSettimanali);
							break;

						case "3":
						case "4":
						case "6":
						case "7":
						case "15":
						case "17":
						case "19":
						case "21":
						case "22":
							// retGiorn defaults to the daily minimum and is replaced by the dialog
							// only for licence "834" and subtype "6". It feeds DifferenzeAccredito
							// below even when swNonRetribuito leaves the amount and code unset.
							decimal retGiorn = DipendenteCorrente.Minimi.RetribuzioneGiornaliera;
							if (EventoCorrente.swNonRetribuito == false)
							{
								if (InfoGlobali.LicenzaUso == "834" && EventoCorrente.SottoTipo == "6")
								{
									var pn2 = new Controlli.InputBox("Retribuzione giornaliera", TipoTexbox.Decimale, 4);
									pn2.Valore = retGiorn;
									if (!pn2.ShowDialog()) return;
									if (pn2.Valore == null) return;
									retGiorn = (decimal)pn2.Valore;
								}

								cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
								// The amount is 30 percent of ImportoGiornaliero per counted unit,
								// except subtype 22, which takes the full daily amount.
								cecEvento.ImportoIndennita = (EventoCorrente.ImportoGiornaliero * trenta / cento * cecEvento.GiorniIndennizzati);
								if (EventoCorrente.SottoTipo == "22")
								{
									cecEvento.ImportoIndennita = EventoCorrente.ImportoGiornaliero * cecEvento.GiorniIndennizzati;
								}
								switch (EventoCorrente.SottoTipo)
								{
									case "3":
										cecEvento.CodiceIndennita = 113; //contatore a giornata a capo lavoratrice con importo dlgs22
										break;
									case "4":
										cecEvento.CodiceIndennita = 107; //contatore h a capo lavoratrice indennità impo diretto ente
										break;
									case "6":
										cecEvento.CodiceIndennita = 116; //contatore a giornata per inps con regola dlgs22
										break;
									case "7":
										cecEvento.CodiceIndennita = 117; //contatore a giornata per inps
										break;
									case "15":
										cecEvento.CodiceIndennita = 139;
										break;
									case "17":
										cecEvento.CodiceIndennita = 141;
										break;
									case "19":
										cecEvento.CodiceIndennita = 143;
										break;
									case "21":
										cecEvento.CodiceIndennita = 145;
										break;
									case "22":
										cecEvento.CodiceIndennita = 146;
										break;
								}
							}
							switch (EventoCorrente.SottoTipo)
							{
								case "3":
								case "6":
								case "7":
								case "15":
								case "17":
								case "19":
								case "21":
								case "22":
									cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * retGiorn);
									break;

								case "4":
									cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * 100 / DipendenteCorrente.OreSettimanali);
									break;
							}
							break;

						case "5":
							if (EventoCorrente.swNonRetribuito == false)
							{
								// Subtype "5" uses the entered hours: the amount is appoggiop per
								// hour, and DifferenzeAccredito is the hours as a percentage of
								// OreSettimanali.
								cecEvento.GiorniIndennizzati = (int)EventoCorrente.OreIndennita.Value;
								cecEvento.ImportoIndennita = appoggiop * cecEvento.GiorniIndennizzati;
								cecEvento.CodiceIndennita = 110; //contatore a capo lavoratrice importo da imponibile
							}
							cecEvento.DifferenzeAccredito = (short)(EventoCorrente.OreIndennita.Value * cento / DipendenteCorrente.OreSettimanali);
							break;

						case "8":
						case "14":
						case "16":
						case "18":
						case "20":
							// These subtypes pay 30 percent of the hourly appoggiop per entered
							// hour. swNonRetribuito then clears count, amount and code, while
							// DifferenzeAccredito is still filled from AssenzaLavoro at the hourly
							// minimum.
							cecEvento.GiorniIndennizzati = (int)EventoCorrente.OreIndennita.Value;
							cecEvento.ImportoIndennita = (appoggiop * trenta / cento) * EventoCorrente.OreIndennita;
							cecEvento.CodiceIndennita = 118;
							if (EventoCorrente.SottoTipo == "14") cecEvento.CodiceIndennita = 138;
							if (EventoCorrente.SottoTipo == "16") cecEvento.CodiceIndennita = 140;
							if (EventoCorrente.SottoTipo == "18") cecEvento.CodiceIndennita = 142;
							if (EventoCorrente.SottoTipo == "20") cecEvento.CodiceIndennita = 144;
							if (EventoCorrente.swNonRetribuito == true)
							{
								cecEvento.GiorniIndennizzati = null;
								cecEvento.ImportoIndennita = null;
								cecEvento.CodiceIndennita = null;
							}

							cecEvento.DifferenzeAccredito = (short)(cecEvento.AssenzaLavoro.Value * DipendenteCorrente.Minimi.RetribuzioneOraria);
							break;

						case "9":
						case "11":
						case "12":
						case "13":
							cecEvento.CodiceIndennita = 119; //importo contatore giornata con calcolo al 50% da moltiplicare su imp differenza
							// GiorniIndennizzati here comes from the day-by-day classification
							// above, paid at half of ImportoGiornaliero rounded to cents.
							// DifferenzeAccredito uses every counted absence day at the daily
							// minimum.
							cecEvento.ImportoIndennita = Math.Round(EventoCorrente.ImportoGiornaliero.Value * 50 / 100, 2) * cecEvento.GiorniIndennizzati;
							cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneGiornaliera);
							if (EventoCorrente.SottoTipo == "11") cecEvento.CodiceIndennita = 123;
							if (EventoCorrente.SottoTipo == "12") cecEvento.CodiceIndennita = 124;
							if (EventoCorrente.SottoTipo == "13") cecEvento.CodiceIndennita = 125;
							break;

						case "10":
							cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
							// Subtype "10" is not in the classification switch, so its paid days
							// are the whole counted absence, at 50 percent.
							cecEvento.ImportoIndennita = (EventoCorrente.ImportoGiornaliero * cinquanta / cento) * cecEvento.GiorniIndennizzati;
							cecEvento.CodiceIndennita = 120;
							cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneGiornaliera);
							break;

						case "23":

							// Subtype 23 pays 30 percent on the classified days. The code switches
							// from 147 to 148 from the year and month in the condition onward,
							// judged on DataInizioCalcolo when set and on the current payroll
							// month otherwise.
							cecEvento.ImportoIndennita = (EventoCorrente.ImportoGiornaliero * trenta / cento * cecEvento.GiorniIndennizzati);
							cecEvento.CodiceIndennita = 147;
							var annodafare = AnnoCorrente;
							var mesedafare = MeseCorrente;

							if (!FunzioniNumeriche.IsNullOrZero(EventoCorrente.DataInizioCalcolo))
							{
                                annodafare = EventoCorrente.DataInizioCalcolo.Value.Year;
								mesedafare = EventoCorrente.DataInizioCalcolo.Value.Month;
							}

							if ((annodafare == 2023 && mesedafare >=4) || annodafare >2023) cecEvento.CodiceIndennita = 148;

							cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneGiornaliera);
							break;

						case "24":
						case "26":
						case "28":
							// These subtypes pay 80 percent of appoggiop per entered hour and
							// overwrite AssenzaLavoro with the whole hours; subtype 24 keeps code
							// 149.
							cecEvento.GiorniIndennizzati = (int)EventoCorrente.OreIndennita.Value;
							cecEvento.ImportoIndennita = (appoggiop * ottanta / cento) * EventoCorrente.OreIndennita;
							cecEvento.CodiceIndennita = 149;
							if (EventoCorrente.SottoTipo == "26") cecEvento.CodiceIndennita = 157;
							else if (EventoCorrente.SottoTipo == "28") cecEvento.CodiceIndennita = 159;

							cecEvento.DifferenzeAccredito = (short)((int)EventoCorrente.OreIndennita.Value * DipendenteCorrente.Minimi.RetribuzioneOraria);
							cecEvento.GiorniIndennizzati = (int)EventoCorrente.OreIndennita.Value;
							cecEvento.AssenzaLavoro = (decimal)(int)EventoCorrente.OreIndennita.Value;
							break;

						case "25":
						case "27":
						case "29":
							// 80 percent of ImportoGiornaliero on the classified days. The code
							// checks run in order, so 25 gives 150, 27 gives 158 and 29 ends at
							// 160.
							cecEvento.ImportoIndennita = (EventoCorrente.ImportoGiornaliero * ottanta / cento * cecEvento.GiorniIndennizzati);
							cecEvento.CodiceIndennita = 150;
							if (EventoCorrente.SottoTipo == "27" || EventoCorrente.SottoTipo == "29") cecEvento.CodiceIndennita = 158;
							if (EventoCorrente.SottoTipo == "29") cecEvento.CodiceIndennita = 160;
							cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneGiornaliera);
							break;
					}
					break;

				case "H":
					// Type "H": subtypes 9 to 18 require CodiceFiscaleFamiliare, and subtype 13
					// first falls back to DipendenteCorrente.Anagrafica.CodiceFiscale. Both checks
					// run before the date check.
					bool documenta = false;
					switch (EventoCorrente.SottoTipo)
					{
						case "9":
						case "10":
						case "11":
						case "12":
						case "13":
						case "14":
						case "15":
						case "16":
						case "17":
						case "18":
							documenta = true;
							break;
						default:
							break;
					}

					if(EventoCorrente.SottoTipo == "13" && String.IsNullOrEmpty(EventoCorrente.CodiceFiscaleFamiliare)) EventoCorrente.CodiceFiscaleFamiliare = DipendenteCorrente.Anagrafica.CodiceFiscale;
					if (documenta == true && string.IsNullOrEmpty(EventoCorrente.CodiceFiscaleFamiliare))
					{
						System.Windows.MessageBox.Show("Manca il codice fiscale del familiare, obbligatorio per questo tipo di evento.", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
						return;
					}
					if (!ControlloDateEventi(out d1, out d2))return;
					EventoCorrente.ListaCalcoli.Clear();
					cecEvento = new Cedolinieventicalcoli();
					EventoCorrente.ListaCalcoli.Add(cecEvento);
					cecEvento.DataInizio = d1;
					cecEvento.DataFine = d2;
					cecEvento.AssenzaLavoro = EventoCorrente.OreIndennita;
					// divCoef is what each working day adds to AssenzaLavoro: 1 when OreIndennita
					// is null or zero, otherwise OreIndennita. For subtypes 17 and 18 it is
					// OreIndennita spread over the calendar days, so 12 hours over 3 days give 4
					// per working day. avCalcoTot sums the scheduled hours of those days.
					decimal divCoef = 1;
					if (!FunzioniNumeriche.IsNullOrZero(EventoCorrente.OreIndennita)) {
						divCoef = EventoCorrente.OreIndennita.Value;
						if(EventoCorrente.SottoTipo == "17" || EventoCorrente.SottoTipo == "18")
                        {
							divCoef = EventoCorrente.OreIndennita.Value / ((d2.Date - d1.Date).Days + 1);
						}
					}
					cecEvento.AssenzaLavoro = 0;
					decimal avCalcoTot = 0;
					for (var dataLoop = d1; dataLoop <= d2; dataLoop = dataLoop.AddDays(1))
					{
						decimal ore = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop);
						if (ore != 0)
						{
							cecEvento.AssenzaLavoro += divCoef;
							avCalcoTot += ore;
						}
					}

					switch (EventoCorrente.SottoTipo)
					{
						case "1":
							if (EventoCorrente.swNonRetribuito == false)
							{
								// Subtype "1": RetribuzioneMensile / 30 * 30 / 100 rounds to one
								// hundredth of the monthly minimum, so 2000 gives 20.00.
								// swMaggiorazioneRatei adds its share for the months above 12.
								decimal retgior = Math.Round(DipendenteCorrente.Minimi.RetribuzioneMensile / 30 * 30 / 100, 2);
								if (EventoCorrente.swMaggiorazioneRatei == true)
								{
									retgior += FunzioniNumeriche.Arrotonda(retgior / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12), 2);
								}
								cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
								cecEvento.ImportoIndennita = retgior * cecEvento.GiorniIndennizzati;
								cecEvento.CodiceIndennita = 105;
							}
							cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneGiornaliera);
							break;

						case "2":
						case "4":
						case "9":
						case "12":
						case "13":
						case "17":
						case "18":
							// Paid at the hourly minimum on AssenzaLavoro, or at the increased
							// hourly rate when swMaggiorazioneRatei is set, with a code per
							// subtype. DifferenzeAccredito is a percentage of OreSettimanali for 2
							// and 12, and hours at the hourly minimum for the rest.
							if (EventoCorrente.swNonRetribuito == false)
							{
								cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
								cecEvento.ImportoIndennita = DipendenteCorrente.Minimi.RetribuzioneOraria * cecEvento.AssenzaLavoro;
								decimal retOra;
								if (EventoCorrente.swMaggiorazioneRatei == true)
								{
									retOra = DipendenteCorrente.Minimi.RetribuzioneOraria + FunzioniNumeriche.Arrotonda(DipendenteCorrente.Minimi.RetribuzioneOraria / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12), 2);
									cecEvento.ImportoIndennita = retOra * cecEvento.AssenzaLavoro;
								}
								if (EventoCorrente.SottoTipo == "2") cecEvento.CodiceIndennita = 106;
								if (EventoCorrente.SottoTipo == "4") cecEvento.CodiceIndennita = 108;
								if (EventoCorrente.SottoTipo == "9") cecEvento.CodiceIndennita = 115;
								if (EventoCorrente.SottoTipo == "12") cecEvento.CodiceIndennita = 151;
								if (EventoCorrente.SottoTipo == "13") cecEvento.CodiceIndennita = 156;
								if (EventoCorrente.SottoTipo == "14") cecEvento.CodiceIndennita = 154;
								if (EventoCorrente.SottoTipo == "17") cecEvento.CodiceIndennita = 152;
								if (EventoCorrente.SottoTipo == "18") cecEvento.CodiceIndennita = 152;
							}
							if (EventoCorrente.SottoTipo == "2" || EventoCorrente.SottoTipo == "12")
							{
								cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * 100 / DipendenteCorrente.OreSettimanali);
							}
							else
							{
								cecEvento.DifferenzeAccredito = (short)(cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneOraria);
							}
							break;

						case "5":
						case "7":
						case "8":
						case "14":
						case "15":
						case "16":
							// Monthly pay uses the daily minimum times the starting coefficient
							// per paid day. Other pay uses the hourly minimum on avCalcoTot,
							// except one fixed licence and event Id pair, which uses the daily
							// rate. The ratei variant applies the same split to the increased
							// rates.
							if (EventoCorrente.swNonRetribuito == false)
							{
								cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
								if (EventoCorrente.swMaggiorazioneRatei != true)
								{
									if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
									{
										cecEvento.ImportoIndennita = DipendenteCorrente.Minimi.RetribuzioneGiornaliera * coefficienteCorrezioneMese * cecEvento.GiorniIndennizzati;
									}
									else
                                    {
										if(InfoGlobali.LicenzaUso == "168" && EventoCorrente.Id == 398)
                                        {
											cecEvento.ImportoIndennita = DipendenteCorrente.Minimi.RetribuzioneGiornaliera * cecEvento.GiorniIndennizzati;
										}
                                        else
                                        {
											cecEvento.ImportoIndennita = DipendenteCorrente.Minimi.RetribuzioneOraria * avCalcoTot;
										}
                                    }
								}
								else
								{
									decimal retgior = DipendenteCorrente.Minimi.RetribuzioneGiornaliera + FunzioniNumeriche.Arrotonda(DipendenteCorrente.Minimi.RetribuzioneGiornaliera / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12), 2);
									decimal retOra = DipendenteCorrente.Minimi.RetribuzioneOraria + FunzioniNumeriche.Arrotonda(DipendenteCorrente.Minimi.RetribuzioneOraria / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12), 2);
									if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
									{
										cecEvento.ImportoIndennita = retgior * coefficienteCorrezioneMese * cecEvento.GiorniIndennizzati;
									}
									else
                                    {
                                        if (InfoGlobali.LicenzaUso == "168" && EventoCorrente.Id == 398)
                                        {
											cecEvento.ImportoIndennita = retgior * cecEvento.GiorniIndennizzati;
										}
                                        else
                                        {
											cecEvento.ImportoIndennita = retOra * avCalcoTot;
										}
                                    }
								}
								if (EventoCorrente.SottoTipo == "5") cecEvento.CodiceIndennita = 109;
								if (EventoCorrente.SottoTipo == "7") cecEvento.CodiceIndennita = 111;
								if (EventoCorrente.SottoTipo == "8") cecEvento.CodiceIndennita = 114;

								if (EventoCorrente.SottoTipo == "16") cecEvento.CodiceIndennita = 153;
								if (EventoCorrente.SottoTipo == "14") cecEvento.CodiceIndennita = 154;
								if (EventoCorrente.SottoTipo == "15") cecEvento.CodiceIndennita = 155;
								// Subtypes 7 and 15 let the user override the computed amount.
								// Cancelling or leaving it empty returns without saving, with the
								// row left in the list.
								if (EventoCorrente.SottoTipo == "7" || EventoCorrente.SottoTipo == "15")
								{
									var pn2 = new Controlli.InputBox("Importo indennità", TipoTexbox.Decimale, 4);
									pn2.Valore = cecEvento.ImportoIndennita;
									if (!pn2.ShowDialog()) return;
									if (pn2.Valore == null) return;
									cecEvento.ImportoIndennita = (decimal)pn2.Valore;
								}
							}
							if (EventoCorrente.SottoTipo == "5")
							{
								cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * 100 / DipendenteCorrente.OreSettimanali);
							}
							else
							{
								if (EventoCorrente.SottoTipo == "7" || EventoCorrente.SottoTipo == "8" || EventoCorrente.SottoTipo == "14" || EventoCorrente.SottoTipo == "15" || EventoCorrente.SottoTipo == "16")
								{
									if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
									{
										cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneGiornaliera * coefficienteCorrezioneMese);
									}
									else
									{
										cecEvento.DifferenzeAccredito = (short)(avCalcoTot * DipendenteCorrente.Minimi.RetribuzioneOraria);
									}
								}
								else
								{
									cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneOraria);
								}
							}
							break;

						case "10":
							// Subtype "10" computes like the group above without the
							// swNonRetribuito check and always uses code 121. Its
							// DifferenzeAccredito follows the same rates, increased ones included.
							cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
							if (EventoCorrente.swMaggiorazioneRatei != true)
							{
								if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
								{
									cecEvento.ImportoIndennita = DipendenteCorrente.Minimi.RetribuzioneGiornaliera * coefficienteCorrezioneMese * cecEvento.GiorniIndennizzati;
								}
								else
									cecEvento.ImportoIndennita = DipendenteCorrente.Minimi.RetribuzioneOraria * avCalcoTot;
								cecEvento.CodiceIndennita = 121;
								if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
								{
									cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * DipendenteCorrente.Minimi.RetribuzioneGiornaliera * coefficienteCorrezioneMese);
								}
								else
									cecEvento.DifferenzeAccredito = (short)(avCalcoTot * DipendenteCorrente.Minimi.RetribuzioneOraria);
							}
							else
							{
								decimal retgior = DipendenteCorrente.Minimi.RetribuzioneGiornaliera + FunzioniNumeriche.Arrotonda(DipendenteCorrente.Minimi.RetribuzioneGiornaliera / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12), 2);
								decimal retOra = DipendenteCorrente.Minimi.RetribuzioneOraria + FunzioniNumeriche.Arrotonda(DipendenteCorrente.Minimi.RetribuzioneOraria / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12), 2);
								if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
								{
									cecEvento.ImportoIndennita = retgior * coefficienteCorrezioneMese * cecEvento.GiorniIndennizzati;
								}
								else
									cecEvento.ImportoIndennita = retOra * avCalcoTot;
								cecEvento.CodiceIndennita = 121;
								if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
								{
									cecEvento.DifferenzeAccredito = (short)((int)cecEvento.AssenzaLavoro * retgior * coefficienteCorrezioneMese);
								}
								else
									cecEvento.DifferenzeAccredito = (short)(avCalcoTot * retOra);
							}
							break;

						case "11":
							// Subtype "11" pays the hourly minimum, or the increased hourly rate,
							// on AssenzaLavoro with code 122. DifferenzeAccredito always uses the
							// plain hourly minimum.
							cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro;
							cecEvento.ImportoIndennita = DipendenteCorrente.Minimi.RetribuzioneOraria * cecEvento.AssenzaLavoro;
							if (EventoCorrente.swMaggiorazioneRatei == true)
							{
								decimal retOra = DipendenteCorrente.Minimi.RetribuzioneOraria + FunzioniNumeriche.Arrotonda(DipendenteCorrente.Minimi.RetribuzioneOraria / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12), 2);
								cecEvento.ImportoIndennita = retOra * cecEvento.AssenzaLavoro;
							}
							cecEvento.CodiceIndennita = 122;
							cecEvento.DifferenzeAccredito = (short)(cecEvento.AssenzaLavoro.Value * DipendenteCorrente.Minimi.RetribuzioneOraria);
							break;
					}
					break;

				case "D":
					// Type "D" is a single-day event: DataFine is forced to DataInizio before the
					// date check. OreIndennita gives the absence and, truncated, the paid count.
					// The amount is the hourly minimum times those hours, and swAnticipato is set.
					EventoCorrente.DataFine = EventoCorrente.DataInizio;
					if (!ControlloDateEventi(out d1, out d2)) return;
					EventoCorrente.ListaCalcoli.Clear();
					cecEvento = new Cedolinieventicalcoli();
					EventoCorrente.ListaCalcoli.Add(cecEvento);
					cecEvento.DataInizio = d1;
					cecEvento.DataFine = d2;
					cecEvento.AssenzaLavoro = EventoCorrente.OreIndennita;
					cecEvento.GiorniIndennizzati = (int)cecEvento.AssenzaLavoro.Value;
					cecEvento.ImportoIndennita = DipendenteCorrente.Minimi.RetribuzioneOraria * EventoCorrente.OreIndennita;
					cecEvento.CodiceIndennita = 103;
					cecEvento.DifferenzeAccredito = (short)cecEvento.ImportoIndennita.Value;
					EventoCorrente.swAnticipato = true;
					break;

				case "S":
					if (!ControlloDateEventi(out d1, out d2)) return;
					EventoCorrente.ListaCalcoli.Clear();
					cecEvento = new Cedolinieventicalcoli();
					EventoCorrente.ListaCalcoli.Add(cecEvento);
					cecEvento.DataInizio = d1;
					cecEvento.DataFine = d2;
					cecEvento.AssenzaLavoro = 0;
					cecEvento.GiorniIndennizzati = 0;
					cecEvento.GiorniNonIndennizzati = 0;
					decimal giorniCaricoEnte = 0;
					// Type "S": the daily rate is RetribuzioneMensile / 26, so 2600 gives 100.00.
					decimal retribuzioneGiornaliera = Math.Round(DipendenteCorrente.Minimi.RetribuzioneMensile / 26, 2);
					for (var dataLoop = d1; dataLoop <= d2; dataLoop = dataLoop.AddDays(1))
					{
						decimal ore = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop);
						// With swCongedoMatrimonialeEnte, days less than seven days after
						// EventoCorrente.DataInizio are paid even without scheduled hours, and
						// only those with hours add to giorniCaricoEnte. Later working days go to
						// GiorniNonIndennizzati. Without the flag every working day is
						// non-indemnified.
						bool caricoEnte = dataLoop.Subtract(EventoCorrente.DataInizio).Days < 7 && DipendenteCorrente.Qualifica.swCongedoMatrimonialeEnte == true;
						if (ore != 0)
						{
							cecEvento.AssenzaLavoro++;
							if (caricoEnte) giorniCaricoEnte++;
						}
						if (caricoEnte)
						{
							cecEvento.GiorniIndennizzati++;
						}
						else if (ore != 0)
						{
							cecEvento.GiorniNonIndennizzati++;
						}
					}
					// The indemnity is the daily rate less DatiVigenti.ContributoApprendista
					// percent per paid day, so 100 less 10 percent is 90.00. The integration pays
					// the full daily rate on non-indemnified days.
					decimal indennitaGiornaliera = Math.Round(retribuzioneGiornaliera * (100 - DatiVigenti.ContributoApprendista) / 100, 2);
					cecEvento.ImportoIndennita = indennitaGiornaliera * cecEvento.GiorniIndennizzati;
					cecEvento.ImportoIntegrazione = retribuzioneGiornaliera * cecEvento.GiorniNonIndennizzati;
					// For monthly pay the integration is scaled by Buffer[85]. With the flag it
					// also gains the gross pay for the paid working days less the indemnity
					// grossed up by 100 / (100 − CtrLavoratore); a null CtrLavoratore makes .Value
					// throw.
					if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
					{
						cecEvento.ImportoIntegrazione = Math.Round(cecEvento.ImportoIntegrazione.Value * DipendenteCorrente.Buffer[85], 2);
						if (DipendenteCorrente.Qualifica.swCongedoMatrimonialeEnte == true)
						{
							decimal differenzaEnte = Math.Round(retribuzioneGiornaliera * giorniCaricoEnte * DipendenteCorrente.Buffer[85], 2);
							decimal divCtr = (decimal)100 / (100 - DipendenteCorrente.Qualifica.Contributi.CtrLavoratore.Value);
							differenzaEnte -= Math.Round(FunzioniNumeriche.ToDecimal(cecEvento.ImportoIndennita) * divCtr, 2);
							cecEvento.ImportoIntegrazione = FunzioniNumeriche.AggiungiValore(cecEvento.ImportoIntegrazione, (decimal?)differenzaEnte);
						}
					}
					cecEvento.CodiceIndennita = 101;
					cecEvento.CodiceIntegrazione = 102;
					break;

				case "V":
					// Type "V": working non-holiday days are paid, counting hours for hourly pay
					// and one day otherwise. Every other day, including days with no hours, counts
					// as non-indemnified.
					if (!ControlloDateEventi(out d1, out d2)) return;
					EventoCorrente.ListaCalcoli.Clear();
					cecEvento = new Cedolinieventicalcoli();
					cecEvento.GiorniIndennizzati = 0;
					cecEvento.GiorniNonIndennizzati = 0;
					cecEvento.AssenzaLavoro = 0;
					cecEvento.ImportoIndennita = 0;
					cecEvento.DataInizio = d1;
					cecEvento.DataFine = d2;
					cecEvento.CodiceIndennita = 135;
					for (var dataLoop = d1; dataLoop <= d2; dataLoop = dataLoop.AddDays(1))
					{
						decimal ore = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataLoop);
						bool festivo = LibreriaPaghe.Varie.GiornoFestivo(dataLoop, AttivitaCorrente.GiornoPatrono);
						if (ore != 0 && !festivo)
						{
							cecEvento.GiorniIndennizzati++;
							if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
							{
								cecEvento.AssenzaLavoro += ore;
							}
							else
							{
								cecEvento.AssenzaLavoro++;
							}
						}
						else
						{
							cecEvento.GiorniNonIndennizzati++;
						}
					}
					// The rate adds the rateo of months above 12 to the payslip rate: monthly pay
					// divides it by Buffer[40], daily pay by DivisoreGiornaliero, hourly pay by
					// DivisoreOrario. Monthly and daily pay apply to paid days, hourly pay to
					// hours. A TipoRetribuzione without a case keeps ImportoIndennita at 0 and
					// DifferenzeAccredito unset.
					decimal retribuzioneEvento = 0;
					switch (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione)
					{
						case "M":
							retribuzioneEvento = FunzioniNumeriche.Arrotonda(CedolinoCorrente.RetribuzioneGiornaliera.Value * DipendenteCorrente.CoefficienteMensilizzazioneGiorni, 2);
							retribuzioneEvento += FunzioniNumeriche.Arrotonda(CedolinoCorrente.RetribuzioneMensile.Value / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12) / DipendenteCorrente.Buffer[40], 2);
							cecEvento.ImportoIndennita = retribuzioneEvento * cecEvento.GiorniIndennizzati;
							cecEvento.DifferenzeAccredito = (short?)(retribuzioneEvento * cecEvento.GiorniIndennizzati);
							break;
						case "G":
							retribuzioneEvento = CedolinoCorrente.RetribuzioneGiornaliera.Value;
							retribuzioneEvento += FunzioniNumeriche.Arrotonda(CedolinoCorrente.RetribuzioneMensile.Value / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12) / DipendenteCorrente.Contratto.DivisoreGiornaliero.Value, 2);
							cecEvento.ImportoIndennita = retribuzioneEvento * cecEvento.GiorniIndennizzati;
							cecEvento.DifferenzeAccredito = (short?)(retribuzioneEvento * cecEvento.GiorniIndennizzati);
							break;
						case "O":
							retribuzioneEvento = CedolinoCorrente.RetribuzioneOraria.Value;
							retribuzioneEvento += FunzioniNumeriche.Arrotonda(CedolinoCorrente.RetribuzioneMensile.Value / 12 * (DipendenteCorrente.Contratto.NumeroMensilita.Value - 12) / DipendenteCorrente.Contratto.DivisoreOrario.Value, 2);
							cecEvento.ImportoIndennita = retribuzioneEvento * cecEvento.AssenzaLavoro;
							cecEvento.DifferenzeAccredito = (short?)(retribuzioneEvento * cecEvento.AssenzaLavoro);
							break;
					}
					// Unlike the other branches, this row is added to ListaCalcoli only after it
					// is complete.
					EventoCorrente.ListaCalcoli.Add(cecEvento);
					break;
			}

			// An unsaved event (Id 0) that is not yet in ListaCedolinieventi is added as a clone.
			// EventoCorrente then refers to that list entry instead of the computed object, and
			// the property notification lets bound views refresh.
			if (EventoCorrente.Id == 0)
			{
				if (DipendenteCorrente.ListaCedolinieventi.IndexOf(EventoCorrente) == -1)
				{
					DipendenteCorrente.ListaCedolinieventi.Add(EventoCorrente.Clone() as CalcoloCedolini.Model.Cedolinieventi);
					EventoCorrente = DipendenteCorrente.ListaCedolinieventi.Last();
					OnPropertyChanged("DipendenteCorrente.ListaCedolinieventi");
				}
			}
			// The save runs on every path that reaches the end of the switch, including a Tipo
			// with no case, whose ListaCalcoli is empty.
			provider.AggiornaCedoliniEventi(DipendenteCorrente, CedolinoCorrente);
		}
	}
}
