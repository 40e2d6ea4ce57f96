using Controlli;
using Libreria;
using Planning.Model;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using DatiPreparazioni = Prenotazioni.Model.DatiPreparazioni;

namespace Prenotazioni.VVModel
{
	partial class PrenotazioniVVM
	{
		/// <summary>
		/// Splits the selected guests of the current room into a room of their own. With
		/// altrodettaglio set, it then moves them to another detail through
		/// ConfermaSpostamentiDettaglio.
		/// </summary>
		public void SeparaOspiti(bool altrodettaglio)
		{
			// numero selezionati da separare - se vuoto avviso di dover selezionare
			if (ListaRooming.Where(x => x.Selezione).Count() == 0)
			{
				MessageBox.Show("Selezionare almeno un componente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				return;
			}

			// Selecting every guest of the room leaves nothing to split, so the method returns
			// without changes.
			var numerodasogare = ListaRooming.Where(x => x.Selezione).Count();

			// stesso numero di persone - esco
			if (numerodasogare == RisorsaCorrente.NumeroOspiti) return;

			bool dtlansamento = false;
			// A new detail is needed only when the room's own dates differ from the detail's.
			// DataFine is the last night occupied, so it is compared with departure minus one day:
			// a departure on the 10th matches a DataFine of the 9th.
			if (altrodettaglio)
			{
				// controlllo se lo spostamento produrrÃ  un nuovo dettaglio
				if (
					(!FunzioniNumeriche.IsNullOrZero(RisorsaCorrente.DataInizio) && RisorsaCorrente.DataInizio != DettaglioCorrente.DataArrivo) ||
					(!FunzioniNumeriche.IsNullOrZero(RisorsaCorrente.DataFine) && RisorsaCorrente.DataFine != DettaglioCorrente.DataPartenza.AddDays(-1))
				)
					dtlansamento = true;
			}

			if (dtlansamento)
			{
				// nuovo dettaglio
				ObservableCollection<Prenotazionirisorse> LP = new ObservableCollection<Prenotazionirisorse>();
				// ciclo su tutti i componenti da spostare
				foreach (var compspost in ListaRooming.Where(x => x.Selezione))
				{
					// imposto la camera di provenienza
					RisorsaCorrente = compspost.IstanzaCameraArrivo.Risorsa;

					// controllo se nella lista esiste una prenotazione risorsa in data corrente della camera in esame, in caso negativo la aggiungo
					var PR = LP.FirstOrDefault(x => x.CodiceHash != RisorsaCorrente.CodiceHash && x.IdRisorsa == RisorsaCorrente.IdRisorsa && x.DataInizio == RisorsaCorrente.DataInizio && x.DataFine == RisorsaCorrente.DataFine);
					// The CodiceHash check keeps the source room from matching itself. Guests
					// coming from the same room and period share one clone, so two guests from
					// that room give a single new room with NumeroOspiti 2.
					if (PR == null)
					{
						PR = RisorsaCorrente.Clone() as Prenotazionirisorse;
						// Id 0 and zero guests make the clone a new record. The count then grows
						// by one for each guest moved into it.
						PR.Id = 0;
						PR.NumeroOspiti = 0;
						LP.Add(PR);
					}
					// marco questa risorsa come lanciata
					PR.swNuovoArrivo = true;

					// aggiorno preventivamente la quantità di ospiti
					PR.NumeroOspiti += 1;
					// One guest moves from the source room to the clone, and both are saved before
					// the component is re-linked. The component update then uses the ids as they
					// stand after these saves.
					RisorsaCorrente.NumeroOspiti -= 1;
					provider.AggiornaSeparaRisorsa(RisorsaCorrente);
					provider.AggiornaSeparaRisorsa(PR);

					// aggiorno il componente
					provider.AggiornaSeparaComponente(compspost.Id, RisorsaCorrente.Id, PR.Id);

					// verifico se questo componente ha fatto cambi di camere
					foreach (var c in compspost.ListaCambi)
					{
						// A guest who changed rooms during the stay is split out of each of those
						// later rooms too. Otherwise part of the stay would stay in the shared
						// room.
						RisorsaCorrente = c.Risorsa;
						PR = LP.FirstOrDefault(x => x.CodiceHash != RisorsaCorrente.CodiceHash && x.IdRisorsa == RisorsaCorrente.IdRisorsa && x.DataInizio == RisorsaCorrente.DataInizio && x.DataFine == RisorsaCorrente.DataFine);
						if (PR == null)
						{
							PR = RisorsaCorrente.Clone() as Prenotazionirisorse;
							PR.Id = 0;
							LP.Add(PR);
							PR.NumeroOspiti = 0;
						}
						// marco questa risorsa come lanciata
						PR.swNuovoArrivo = true;

						// aggiorno preventivamente la quantità di ospiti
						PR.NumeroOspiti += 1;
						RisorsaCorrente.NumeroOspiti -= 1;
						provider.AggiornaSeparaRisorsa(RisorsaCorrente);
						provider.AggiornaSeparaRisorsa(PR);

						// aggiorno il componente
						provider.AggiornaSeparaComponente(compspost.Id, RisorsaCorrente.Id, PR.Id);
					}
				}

				// ricarico la prenotazione

				ItemCorrente = provider.GetPrenotazione(ItemCorrente.Progressivo);

				// Reloading replaces ItemCorrente, so any detail or room objects held before this
				// point are stale. The current detail is fetched again by Id.
				foreach (var d in ItemCorrente.ListaDettaglio) CalcolaTotaliTipologie(d);

				// ricarico il dettaglio sul quale sto lavorando
				DettaglioCorrente = ItemCorrente.ListaDettaglio.FirstOrDefault(z => z.Id == DettaglioCorrente.Id);
				CalcolaTotaliTipologie(DettaglioCorrente);

				foreach (var r in LP)
				{
					r.Selezione = true;
					dettagliocorrente.ListaCamere.Add(r);
				}
				// The list of target details leaves out the detail the guests are leaving, and it
				// starts with nothing selected.
				ListaDettaglioSpostamenti = new ObservableCollection<Prenotazionidettaglio>(ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != DettaglioCorrente.CodiceHash));
				foreach (var d in ListaDettaglioSpostamenti) d.Selezione = false;

				ConfermaSpostamentiDettaglio(true);
			}
			else
			{
				// aggiungo alla lista camere del dettaglio

				var PR = RisorsaCorrente.Clone() as Prenotazionirisorse;
				PR.Id = 0;
				PR.swNuovoArrivo = true;
				PR.NumeroOspiti = numerodasogare;
				// Without a date split, one clone takes all selected guests at once. Example: from
				// 4 guests with 1 selected, the old room keeps 3 and the clone gets 1.
				RisorsaCorrente.NumeroOspiti -= numerodasogare;

				// salvo la risorsa esistente e quella appena isolata

				provider.AggiornaSeparaRisorsa(RisorsaCorrente);
				provider.AggiornaSeparaRisorsa(PR);

				foreach (var compspost in ListaRooming.Where(x => x.Selezione))
				{
					// aggiorno il componente
					provider.AggiornaSeparaComponente(compspost.Id, RisorsaCorrente.Id, PR.Id);
				}

				// ricarico la prenotazione

				ItemCorrente = provider.GetPrenotazione(ItemCorrente.Progressivo);

				foreach (var d in ItemCorrente.ListaDettaglio) CalcolaTotaliTipologie(d);

				// ricarico il dettaglio sul quale sto lavorando
				DettaglioCorrente = ItemCorrente.ListaDettaglio.FirstOrDefault(z => z.Id == DettaglioCorrente.Id);
				CalcolaTotaliTipologie(DettaglioCorrente);

				if (altrodettaglio)
				{
					PR.Selezione = true;
					dettagliocorrente.ListaCamere.Add(PR);
					ListaDettaglioSpostamenti = new ObservableCollection<Prenotazionidettaglio>(ItemCorrente.ListaDettaglio.Where(x => x.CodiceHash != DettaglioCorrente.CodiceHash));
					foreach (var d in ListaDettaglioSpostamenti) d.Selezione = false;

					ConfermaSpostamentiDettaglio(true);
				}
				else
				{
					RichiamoDettaglioCamere();
				}
			}
		}

		/// <summary>
		/// Records a mid-stay change to another room for the selected guests.
		/// </summary>
		internal void AggiungiRisorsaSpostamento()
		{
			var ib = new InputBox("Imposta la camera", TipoTexbox.NormalText, 20);
			ib.ShowDialog();

			if (ib.DialogResult == false) return;
			string camera = ib.Valore.ToString();
			if (String.IsNullOrEmpty(camera)) return;

			// controllo che la camera esista

			if (ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper()) == null) return;

			var ib2 = new InputBox("Dalla data", TipoTexbox.PickDate);
			ib2.ShowDialog();

			if (ib2.DialogResult == false || ib2.Valore == null) return;
			DateTime dainiziare = (DateTime)ib2.Valore;

			// The change date must fall strictly after arrival and before departure, and after any
			// end the current room already has.
			if (dainiziare <= DettaglioCorrente.DataArrivo || dainiziare >= DettaglioCorrente.DataPartenza) return;
			if (!FunzioniNumeriche.IsNullOrZero(RisorsaCorrente.DataFine) && dainiziare <= RisorsaCorrente.DataFine) return;

			var R = ListaCamere.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper());
			var PR = new Prenotazionirisorse();
			PR.IdRisorsa = R.Id;
			PR.CodiceRisorsa = R.Codice;
			PR.DataInizio = dainiziare;
			PR.NumeroOspiti = ListaRooming.Where(x => x.Selezione).Count();
			PR.Selezione = true;

			if (!ControlloRisorsa(PR.IdRisorsa, PR.DataInizio, PR.DataFine, true, PR.CodiceHash, PR.swNuovoArrivo)) return;

			// The old room ends the night before the change. A change on the 10th closes it on the
			// 9th.
			RisorsaCorrente.DataFine = dainiziare.AddDays(-1);

			ListaCamereCambio.Add(PR);

			DettaglioCorrente.ListaCamere.Add(PR);

			// se sono tutte insieme non devo creare un'altra risorsa

			if (PR.NumeroOspiti != RisorsaCorrente.NumeroOspiti)
			{
				var PR1 = new Prenotazionirisorse();
				PR1.IdRisorsa = RisorsaCorrente.IdRisorsa;
				PR1.CodiceRisorsa = RisorsaCorrente.CodiceRisorsa;
				PR1.Id = 0;
				PR1.DataInizio = dainiziare;
				PR1.DataFine = null;
				PR1.NumeroOspiti = RisorsaCorrente.NumeroOspiti - ListaRooming.Where(x => x.Selezione).Count();
				ListaCamereCambio.Add(PR1);
				DettaglioCorrente.ListaCamere.Add(PR1);

				// associo ai componenti non spostati la risorsa creata per questo spostamento, altrimenti resta l'associazione originale
				foreach (var comp in ListaRooming.Where(x => !x.Selezione))
				{
					Prenotazionicomponentirisorse pcr = new Prenotazionicomponentirisorse() { Risorsa = PR1 };
					comp.ListaCambi.Add(pcr);
				}
			}

			ConfermaSpostamentiOspiti();
		}

		internal void AssegnaCameraAutomatica()
		{
			VediPageAssegnazione();
			var vediass = ListaUC.Peek() as UCPrenotazioniAssegnazione;
			vediass.AssegnazioneAutomatica();
		}

		internal void VediPageAssegnazione()
		{
			// Restituisco in una lista tutte le prenotazioni da assegnare

			PrenotazioniAssegnazione = new ObservableCollection<Prenotazione>();
			// Each room of each detail becomes one entry to assign. The occupied span ends the
			// night before departure: a stay from the 1st to the 5th occupies the 1st to the 4th.
			foreach (var d in itemcorrente.ListaDettaglio)
			{
				foreach (var risc in d.ListaCamere)
				{
					var NP = new Prenotazione();
					NP.IdRisorsa = risc.IdRisorsa;
					NP.IdDettaglio = d.Id;
					NP.Descrizione = ItemCorrente.Descrizione;
					NP.DataInizio = d.DataArrivo;
					NP.DataFine = d.DataPartenza;
					NP.DataInizioImpegno = d.DataArrivo;
					NP.DataFineImpegno = d.DataPartenza.AddDays(-1);
					NP.CodiceRisorsa = risc.CodiceRisorsa;
					NP.Ospiti = risc.NumeroOspiti;
					NP.Colore = ItemCorrente.Colore;
					PrenotazioniAssegnazione.Add(NP);
				}
			}

			TipologiaAssegnazione = null;
			// The type offered for assignment comes from the first type of the current detail
			// only.
			if (DettaglioCorrente.ListaTipologie != null && DettaglioCorrente.ListaTipologie.Count() != 0)
				TipologiaAssegnazione = ListaTipologieCamere.FirstOrDefault(x => x.Id == DettaglioCorrente.ListaTipologie.First().IdTipologieRisorse);

			InfoPage.VediPage<UCPrenotazioniAssegnazione>(ListaUC, this);
		}

		internal int GetIdTipologia(string codicerisorsa)
		{
			return provider.GetIdTipologia(codicerisorsa);
		}

		internal ObservableCollection<DatiPreparazioni> GetDatiPreparazione(DateTime datainizio, DateTime datafine)
		{
			return provider.GetPreparazioni(datainizio, datafine);
		}

		/// <summary>
		/// With solocontrollo, nothing is added. It returns true as soon as one discount applies
		/// that the detail does not already have.
		/// </summary>
		internal bool ControlloSconti(bool solocontrollo)
		{
			// ritorna true se è stato aggiunto uno sconto
			bool ret = false;

			// carico l'hotel
			if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdCtrHotel))
			{
				var H = PrendiListino(ItemCorrente.IdCtrHotel);
				if (H != null)
				{
					// carico la data
					var D = H.ListaDate.FirstOrDefault(x => x.DataInizio <= DettaglioCorrente.DataArrivo);
					if (D != null)
					{
						// carico la stagione
						var S = CercaStagione(H, D.IdCtrHotelStagioni);
						if (S != null)
						{
							// prima controllo sulla data attuale calcolando la persistenza
							DateTime datapersona = DettaglioCorrente.DataArrivo;
							// Days between booking and arrival, truncated to whole days. A booking
							// made after arrival counts as 0. Example: booked on the 1st with
							// arrival on the 31st gives 30.
							int persistenza = datapersona.Subtract(ItemCorrente.DataPrenotazione).Days;
							if (persistenza < 0) persistenza = 0;

							// filtro gli sconti che hanno un vincolo di persistenza, il periodo del vicolo è obbligatorio
							ObservableCollection<Ctrhotelsconti> filtrati = new ObservableCollection<Ctrhotelsconti>(S.ListaSconti.Where(x => (x.DataScontoInizio.HasValue && x.DataScontoFine.HasValue) ? (ItemCorrente.DataPrenotazione >= x.DataScontoInizio.GetValueOrDefault() && ItemCorrente.DataPrenotazione <= x.DataScontoFine.GetValueOrDefault()) : true));

							// filtro il rimanente per singola record se soddisfa le condizioni
							int notti = DettaglioCorrente.Durata;

							// filtro gli sconti che hanno una regola su notti
							filtrati = new ObservableCollection<Ctrhotelsconti>(filtrati.Where(x => (x.MinimoNotti ?? 0) == 0 || (x.MinimoNotti ?? 0) <= notti));

							//aggiungo sconti e supplementi

							if (filtrati.Count() != 0 && DettaglioCorrente.ListaSconti.Count() == 0)
							{
								foreach (var item in filtrati)
								{
									bool conferma = false;

									// se esiste un periodo di applicazione non mi basta il vincolo
									if (!FunzioniNumeriche.IsNullOrZero(item.DataScontoInizio) && !FunzioniNumeriche.IsNullOrZero(item.DataScontoFine)) conferma = true;
									// se esiste persistenza verificata
									if (!FunzioniNumeriche.IsNullOrZero(item.GiorniAnticipo) && persistenza >= item.GiorniAnticipo) conferma = true;
									// se esiste la regola del notti verificata
									if (!FunzioniNumeriche.IsNullOrZero(item.MinimoNotti))
									{
										// The nights rule, when present, overrides the outcome of
										// the period and advance checks above, including a
										// negative result.
										if (notti >= item.MinimoNotti) conferma = true; else conferma = false;
									}

									if (conferma || InfoGlobali.LicenzaUso == "463")
									{
										// inserimento sconto
										if (solocontrollo)
										{
											// serve solo a verificare che esiste almeno uno sconto
											if (DettaglioCorrente.ListaSconti.FirstOrDefault(x => x.IdScontiSupplementi == item.IdScontiSupplementi) == null)
											{
												ret = true;
												break;
											}
										}
										else
										{
											if (MessageBox.Show("Vuoi attribuire lo sconto " + item.Sconto.Descrizione + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
											{
												if (item.Sconto.Tipo == "I" && ((item.Sconto.swEarly ?? false) && ItemCorrente.IdCtrHotel.HasValue))
												{
													// ho cambiato anche l'importo
													AggiornaScontoEarlyImporto(item);
												}
												else
												{
													ScontoCorrente = new Prenotazionisconti();
													ScontoCorrente.Sconto = item.Sconto;
													ScontoCorrente.IdScontiSupplementi = ScontoCorrente.Sconto.Id;
													ScontoCorrente.DataInizio = DettaglioCorrente.DataArrivo;
													if (!FunzioniNumeriche.IsNullOrZero(item.GiornoInizio))
													{
														// GiornoInizio counts from arrival as day 1. A value
														// of 3 starts the discount two days after arrival.
														ScontoCorrente.DataInizio = ScontoCorrente.DataInizio.AddDays(item.GiornoInizio.Value - 1);
													}
													ScontoCorrente.Valore = item.Valore;
													DettaglioCorrente.ListaSconti.Add(ScontoCorrente);
												}
											}
										}

										// ricarico addebiti
										var comp = false;
										// Charges are recalculated only if at least one guest is
										// marked present.
										foreach (var x in DettaglioCorrente.ListaComponenti) if (x.swPresente ?? false) comp = true;
										if (comp) AggiornaScontoAddebiti();
									}
								}
							}
						}
					}
				}
			}
			// fine nuovo sconti

			return ret;
		}

		internal int AssegnaProgressivo()
		{
			return provider.AssegnaProgressivo();
		}

	}
}
