/*
 * Builds the "nota integrativa" tables of the current balance sheet from the ledger. CalcoloNi
 * asks for confirmation and then makes sure every requested table for the year has a note record
 * with the right rows. It then reads account balances and maps each one through taxonomy links to
 * (table, row, column) cells, which AggiornValoriNi sums in ListaValoriNi. Those sums are copied
 * into the rows, the year's calculated tables run (each gated by CtrProspettoAttivo, such as
 * CalcoloProspetto001, which reads SaldiConti), and everything is saved. SaldiConti must therefore
 * be loaded before the calculated tables run.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace BilancioCEE.VVModel
{
	public partial class BilancioCEEVVM : System.ComponentModel.INotifyPropertyChanged
	{
		#region Calcolo Nota Integrativa
		/// <summary>
		/// Runs the whole calculation in a fixed order: rows first, then balance mapping, then
		/// transfer into the rows, then calculated tables, then save and panel refresh. Each later
		/// step reads what the earlier ones produced.
		/// </summary>
		public void CalcoloNi()
		{
			// Yes is the default button here; answering No returns before anything is changed.
			if (System.Windows.MessageBox.Show("Confermi il calcolo della nota integrativa?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.Yes) == System.Windows.MessageBoxResult.No)
				return;

			bool swAzzera = true;
			// No is the default, so swAzzera stays true only when the user explicitly answers Yes.
			if (System.Windows.MessageBox.Show("Azzero le annotazioni?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
				swAzzera = false;

			bool swDaZero = true;
			// swDaZero only matters for tables with NumeroRighi equal to zero, whose editable
			// values are then reset through AzzeraValoriNI.
			if (System.Windows.MessageBox.Show("Azzero prospetti con dettaglio?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
				swDaZero = false;

			// Called before ValoriSegnalibri is used below to build the default texts.
			CaricaSegnalibri();

			// Pulizia nota
			if (swAzzera)
			{
				// The stored notes are deleted and the in-memory list is replaced, so every table
				// below is rebuilt from scratch with bridator default texts.
				provider.CancellaNi(BilancioCorrente.Id);
				BilancioCorrente.ListaProspettiNI = new ObservableCollection<BilancioCEE.Model.Ceebilancioni>();
			}

			// A profile entry is processed only when it is marked swRichiesto, its table exists in
			// ListaProspettiNI and that table has a definition for the current Esercizio.
			// Otherwise it is skipped without notice.
			foreach (BilancioCEE.Model.Profiliniprospetti prospetto in ProfiloNi.ListaProspetti)
			{
				if (prospetto.swRichiesto)
				{
					BilancioCEE.Model.Prospettini prospettoni = ListaProspettiNI.FirstOrDefault(x => x.Id == prospetto.IdProspetto);
					if (prospettoni != null)
					{
						BilancioCEE.Model.Prospettiniesercizio prospettoniesercizio = prospettoni.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == Esercizio);
						if (prospettoniesercizio != null)
						{
							// Prospetto esistente?
							BilancioCEE.Model.Ceebilancioni prospettoexists = BilancioCorrente.ListaProspettiNI.FirstOrDefault(x => x.IdProspetto == prospetto.IdProspetto);

							// A note record is created only when none exists for the table. When
							// the notes were not cleared, existing records keep their texts and
							// rows.
							if (prospettoexists == null)
							{
								prospettoexists = new BilancioCEE.Model.Ceebilancioni();
								prospettoexists.IdCeeBilancio = BilancioCorrente.Id;
								prospettoexists.IdProspetto = prospetto.IdProspetto;
								BilancioCorrente.ListaProspettiNI.Add(prospettoexists);

								if (swAzzera)
								{
									// Testi predefiniti
									prospettoexists.Introduzione = ValoriSegnalibri(prospetto.Introduzione);
									prospettoexists.Commento = ValoriSegnalibri(prospetto.Commento);
									prospettoexists.Conformita = ValoriSegnalibri(prospetto.Conformita);
								}
								// A new record starts with no rows; the loop below creates them.
								prospettoexists.ListaValori = new ObservableCollection<BilancioCEE.Model.Ceebilancionivalori>();
							}

							int nRiga = 0;

							// Trims and completes the fixed rows. For example, with NumeroRighi 5
							// and existing Ordine 1 to 7, rows 6 and 7 are dropped and any of 1 to
							// 5 that are missing are added with IsEnabled true.
							if (prospettoniesercizio.NumeroRighi != 0)
							{
								// Pulizia righe in eccesso
								prospettoexists.ListaValori = new ObservableCollection<BilancioCEE.Model.Ceebilancionivalori>(prospettoexists.ListaValori.Where(x => x.Ordine <= prospettoniesercizio.NumeroRighi));

								// Creo righe in base al numero dato
								for (int i = 1; i <= prospettoniesercizio.NumeroRighi; i++)
								{
									BilancioCEE.Model.Ceebilancionivalori riga = prospettoexists.ListaValori.FirstOrDefault(x => x.Ordine == i);
									if (riga == null)
										prospettoexists.ListaValori.Add(new Model.Ceebilancionivalori() { IdCeeBilancioNI = prospettoexists.Id, Ordine = i, IsEnabled = true });
								}
							}
							// Tables with a fixed row count pass each row number from 1 to
							// NumeroRighi to LeggiValoriNI with true. Tables with NumeroRighi 0
							// keep their rows as they are and are only reset when swDaZero is set.
							if (prospettoniesercizio.NumeroRighi != 0)
							{
								// Gestione valori per prospetti automatici
								nRiga = 1;
								while (nRiga <= prospettoniesercizio.NumeroRighi)
								{
									LeggiValoriNI(prospettoexists, nRiga, true);
									nRiga = nRiga + 1;
								}
							}
							else
							{
								// Riazzero valori modificabili
								if (swDaZero)
								{
									foreach (BilancioCEE.Model.Ceebilancionivalori riga in prospettoexists.ListaValori)
									{
										AzzeraValoriNI(riga);
									}
								}
							}

						}
					}
				}
			}

			// Lettura Saldi
			SaldiConti = LibreriaContabilita.MovimentiContabili.CalcoloSaldi(null, Esercizio, DataInizio, DataFine, null, null, null, "R", false, true);

			// ListaValoriNi is replaced by an empty collection on each run, so cell sums never
			// carry over from a previous calculation.
			decimal valxrigo = 0;
			int? rigat = 0;
			int? ordinatpos = 0;
			ListaValoriNi = new ObservableCollection<BilancioCEE.Model.ValoriNi>();
			foreach (LibreriaContabilita.Model.SaldiContabili item in SaldiConti)
			{
				// Accounts whose closing balance and opening balance are both zero contribute
				// nothing.
				if (item.Saldo != 0 || item.Apertura != 0)
				{
					// Controllo raccordi per categoria per priorità
					ObservableCollection<LibreriaContabilita.Model.Raccorditassonomia> raccordi = new ObservableCollection<LibreriaContabilita.Model.Raccorditassonomia>();

					// For types C, F and S, links are matched by account type and the party's
					// IdSettoreAttivita. For G, they are matched by the account itself. Any other
					// TipoConto leaves raccordi empty. Only links with TipoRaccordo "N" are used.
					switch (item.TipoConto)
					{
						case "C":
						case "F":
						case "S":
							GestioneAnagrafica.Model.ClientiFornitori cliente = ListaClifor.First(x => x.Id == item.IdConto);
							raccordi = new ObservableCollection<LibreriaContabilita.Model.Raccorditassonomia>(ListaRaccordi.Where(x => x.Tipo == item.TipoConto && x.IdSettoreAttivita == cliente.IdSettoreAttivita && x.TipoRaccordo == "N"));
							break;

						case "G":
							LibreriaContabilita.Model.Pianoconti conto = ListaSottoconti.First(x => x.Id == item.IdConto);
							raccordi = new ObservableCollection<LibreriaContabilita.Model.Raccorditassonomia>(ListaRaccordi.Where(x => x.Tipo == "G" && x.IdSchedaContabile == item.IdConto && x.TipoRaccordo == "N"));
							break;
					}

					// Links without IdTassonomiaNi are ignored. The taxonomy entry is looked up
					// for the current Esercizio, and tassoItem is found only when that yearly
					// entry exists.
					foreach (LibreriaContabilita.Model.Raccorditassonomia raccordo in raccordi.Where(x => x.IdTassonomiaNi != null))
					{
						BilancioCEE.Model.Tassonomianiesercizio taxanno = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdTassonomiaNi == raccordo.IdTassonomiaNi && x.Anno == Esercizio);
						BilancioCEE.Model.Tassonomiani tassoItem = ListaTassonomiaNI.FirstOrDefault(x => taxanno != null && x.Id == taxanno.IdTassonomiaNi);
						// Taxonomy entries without a table id are skipped. The three work values
						// are reset so nothing leaks from the previous link.
						if (taxanno != null && !Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.IdProspetto))
						{
							valxrigo = 0;
							rigat = 0;
							ordinatpos = 0;

							// "S" posts the closing balance and "V" posts the change over the
							// year. For example, with Apertura 1000 and Saldo 1500, "S" gives 1500
							// and "V" gives 500. Any other TipoValore leaves valxrigo at 0, so
							// nothing is posted below.
							switch (tassoItem.TipoValore)
							{
								case "S":
									valxrigo = item.Saldo;
									rigat = taxanno.Riga;
									ordinatpos = taxanno.Colonna;
									break;

								case "V":
									valxrigo = (item.Saldo - item.Apertura);
									rigat = taxanno.Riga;
									ordinatpos = taxanno.Colonna;
									break;
							}

							// Posting needs a nonzero amount, row and column. A link with SegnoNi
							// "-" flips the sign before posting.
							if (valxrigo != 0 && !Libreria.FunzioniNumeriche.IsNullOrZero(rigat) && !Libreria.FunzioniNumeriche.IsNullOrZero(ordinatpos))
							{
								if (raccordo.SegnoNi == "-")
									valxrigo *= -1;

								// An amount can reach up to four cells. For example, 500 with Riga
								// 3, Colonna 2, TotaleRigo 5 and RigaTotale 10 is added to cells
								// (3,2), (3,5), (10,2) and (10,5).
								AggiornValoriNi(taxanno.IdProspetto, rigat, ordinatpos, valxrigo);
								if (!Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.TotaleRigo))
									AggiornValoriNi(taxanno.IdProspetto, rigat, taxanno.TotaleRigo, valxrigo);
								if (!Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.RigaTotale))
								{
									// When RigaTotale is set, the amount is also added to the
									// total row, and to bridator total column when TotaleRigo is set as
									// well.
									AggiornValoriNi(taxanno.IdProspetto, taxanno.RigaTotale, ordinatpos, valxrigo);
									if (!Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.TotaleRigo))
										AggiornValoriNi(taxanno.IdProspetto, taxanno.RigaTotale, taxanno.TotaleRigo, valxrigo);
								}
							}

							// Anno precedente
							if (tassoItem.TipoValore == "S" && !Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.RigaAnnoPrecedente) && !Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.ColonnaAnnoPrecedente) && item.Apertura != 0)
							{
								// Runs only for "S" values that have a prior-year row and column
								// and a nonzero opening balance. It runs even when the
								// current-year amount was zero. The opening balance is posted
								// following the same total pattern, using RigaTotaleAnnoPrecedente
								// for the total row.
								valxrigo = item.Apertura;
								if (raccordo.SegnoNi == "-")
									valxrigo *= -1;

								AggiornValoriNi(taxanno.IdProspetto, taxanno.RigaAnnoPrecedente, taxanno.ColonnaAnnoPrecedente, valxrigo);
								if (!Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.TotaleRigo))
									AggiornValoriNi(taxanno.IdProspetto, taxanno.RigaAnnoPrecedente, taxanno.TotaleRigo, valxrigo);
								if (!Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.RigaTotaleAnnoPrecedente))
								{
									AggiornValoriNi(taxanno.IdProspetto, taxanno.RigaTotaleAnnoPrecedente, taxanno.ColonnaAnnoPrecedente, valxrigo);
									if (!Libreria.FunzioniNumeriche.IsNullOrZero(taxanno.TotaleRigo))
										AggiornValoriNi(taxanno.IdProspetto, taxanno.RigaTotaleAnnoPrecedente, taxanno.TotaleRigo, valxrigo);
								}
							}
						}
					}
				}
			}

			// Travaso i valori nei prospetti
			foreach (BilancioCEE.Model.ValoriNi item in ListaValoriNi)
			{
				// Each summed cell is matched to its table by Id and then to the note record by
				// NumeroProspetto. Cells whose table has no note record are dropped.
				BilancioCEE.Model.Prospettini prosp = ListaProspettiNI.First(x => x.Id == item.IdProspetto);

				BilancioCEE.Model.Ceebilancioni targetProspetto = LeggiProspetto(prosp.NumeroProspetto);
				if (targetProspetto != null)
				{
					BilancioCEE.Model.Ceebilancionivalori targetRiga = LeggiValoriNI(targetProspetto, (int)item.Riga, false);
					// The column number picks the property by name: Colonna 7 writes Valore07. The
					// sum is rounded by Arrotonda to zero decimals and stored as an int, replacing
					// whatever the row held.
					targetRiga.GetType().GetProperty("Valore" + ((int)item.Colonna).ToString("00")).SetValue(targetRiga, (int)Libreria.FunzioniNumeriche.Arrotonda(item.Importo, 0), null);
				}
			}

			// Prospetti calcolati
			switch (Esercizio)
			{
				// 2015 and 2016–2024 run different lists of calculated tables in different orders;
				// any other year runs none. These run after the transfer, so they see and may
				// overwrite the mapped values.
				case 2015:
					// Stato Patrimoniale Attivo
					if (CtrProspettoAttivo(1))
						CalcoloProspetto001();
					// Stato Patrimoniale Passivo
					if (CtrProspettoAttivo(2))
						CalcoloProspetto002();
					// Conto Economico
					if (CtrProspettoAttivo(3))
						CalcoloProspetto003();
					// Dimostrazione Utile
					if (CtrProspettoAttivo(21))
						CalcoloProspetto021();
					// Riserve
					if (CtrProspettoAttivo(22))
						CalcoloProspetto022();
					// Partecipazioni Direttamente
					if (CtrProspettoAttivo(27))
						CalcoloProspetto027();
					// Soci sovrapprezzo
					if (CtrProspettoAttivo(28))
						CalcoloProspetto028();
					// Azioni proprie
					if (CtrProspettoAttivo(29))
						CalcoloProspetto029();
					// Crediti
					if (CtrProspettoAttivo(30))
						CalcoloProspetto030();
					// Ratei e Risconti
					if (CtrProspettoAttivo(33))
						CalcoloProspetto033();
					// Fondo Rischi
					if (CtrProspettoAttivo(35))
						CalcoloProspetto035();
					// Fondo Trattamento
					if (CtrProspettoAttivo(36))
						CalcoloProspetto036();
					// Debiti
					if (CtrProspettoAttivo(37))
						CalcoloProspetto037();
					// Ricavi e Costi
					if (CtrProspettoAttivo(46))
						CalcoloProspetto046();
					// Proventi gestione
					if (CtrProspettoAttivo(62))
						CalcoloProspetto062();
					// Interessi
					if (CtrProspettoAttivo(63))
						CalcoloProspetto063();
					break;

				case 2016:
				case 2017:
				case 2018:
				case 2019:
				case 2020:
				case 2021:
				case 2022:
				case 2023:
				case 2024:
					// Stato Patrimoniale Attivo
					if (CtrProspettoAttivo(1))
						CalcoloProspetto001();
					// Categorie di beni
					if (CtrProspettoAttivo(69))
						CalcoloProspetto069();
					// Stato Patrimoniale Passivo
					if (CtrProspettoAttivo(2))
						CalcoloProspetto002();
					// Conto Economico
					if (CtrProspettoAttivo(3))
						CalcoloProspetto003();
					// Dimostrazione Utile
					if (CtrProspettoAttivo(21))
						CalcoloProspetto021();
					// H.I.R.E.
					if (CtrProspettoAttivo(81))
						CalcoloProspetto081();
					// Movimenti Soci Finanz. 
					if (CtrProspettoAttivo(84))
						CalcoloProspetto084();
					// Soci sovrapprezzo
					if (CtrProspettoAttivo(28))
						CalcoloProspetto028();
					// Ex L2 133/08
					if (CtrProspettoAttivo(87))
						CalcoloProspetto087();
					// Ratei e Risconti
					if (CtrProspettoAttivo(33))
						CalcoloProspetto033();
					// Move Cap. Sociale Riserve 
					if (CtrProspettoAttivo(88))
						CalcoloProspetto088();
					// Debiti
					if (CtrProspettoAttivo(37))
						CalcoloProspetto037();
					// Perdita Coop capitale netto
					if (CtrProspettoAttivo(94))
						CalcoloProspetto094();
					// Info Ulteriori Voci
					if (CtrProspettoAttivo(51))
						CalcoloProspetto051();
					// Proventi oneri SC
					if (CtrProspettoAttivo(52))
						CalcoloProspetto052();
					// Proventi gestione
					if (CtrProspettoAttivo(62))
						CalcoloProspetto062();
					// Interessi
					if (CtrProspettoAttivo(63))
						CalcoloProspetto063();
					// Oneri Finanz. e Titoli
					if (CtrProspettoAttivo(56))
						CalcoloProspetto056();
					// Utile Coop detassabile
					if (CtrProspettoAttivo(75))
						CalcoloProspetto075();
					// Artt. 20/2 e 26
					if (CtrProspettoAttivo(90))
						CalcoloProspetto090();
					break;
			}
			// Aggiornamento valori
			provider.AggiornaNi(BilancioCorrente);



			// Prepara pannelli video
			PreparaUCNI();


			// Shown only after the values are saved and the panels have been prepared.
			System.Windows.MessageBox.Show("Fine calcolo", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
		}

		/// <summary>
		/// Keeps one entry per (table, row, column). The first call for a cell creates the entry
		/// and every call adds to it. For example, accounts posting 300 and -100 to the same cell
		/// leave Importo at 200.
		/// </summary>
		private void AggiornValoriNi(int? idProspetto, int? riga, int? colonna, decimal importo)
		{
			// Cerco prospetto esistente
			BilancioCEE.Model.ValoriNi valoriniTmp = ListaValoriNi.FirstOrDefault(x => x.IdProspetto == idProspetto && x.Riga == riga && x.Colonna == colonna);
			if (valoriniTmp == null)
			{
				valoriniTmp = new BilancioCEE.Model.ValoriNi();
				valoriniTmp.IdProspetto = idProspetto;
				valoriniTmp.Riga = riga;
				valoriniTmp.Colonna = colonna;
				ListaValoriNi.Add(valoriniTmp);
			}
			valoriniTmp.Importo += importo;
		}

		// Restituisce vero se il prospetto è presente ed è stato scelto dall'utente
		private bool CtrProspettoAttivo(int numeroprospetto)
		{
			// Starts from true, so a table missing from the profile counts as active. The result
			// is false only when the profile lists the table without swRichiesto.
			bool prospettoOk = true;
			BilancioCEE.Model.Prospettini codProspetto = ListaProspettiNI.FirstOrDefault(x => x.NumeroProspetto == numeroprospetto);
			BilancioCEE.Model.Profiliniprospetti riga = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == codProspetto.Id);
			if (riga != null)
			{
				if (riga.swRichiesto)
					prospettoOk = true;
				else
					prospettoOk = false;
			}
			return prospettoOk;
		}
		#endregion
		#region Calcolo prospetti

		// Stato Patrimoniale Attivo
		private void CalcoloProspetto001()
		{
			// Sums opening, change and closing balances over every account linked to the CEE rows
			// APA1 and APA2. Each account is looked up in SaldiConti, so this must run after the
			// balances are read in CalcoloNi.
			BilancioCEE.Model.Ceebilancioni target = LeggiProspetto(1);
			if (target != null)
			{
				BilancioCEE.Model.Ceebilancionivalori targetRiga;
				BilancioCEE.Model.Ceebilanciovalori origineRiga;
				decimal valoreApertura = 0;
				decimal valoreDiff = 0;
				decimal valoreSaldo = 0;

				//Apertura trovo la riga e ciclo i sottoconti
				origineRiga = LeggiValoreCEE("APA1");
				// A CEE row with a null or empty account list adds nothing to the three totals.
				if (origineRiga.ListaConti != null && origineRiga.ListaConti.Count() > 0)
				{
					foreach (BilancioCEE.Model.Ceebilancioconti item in origineRiga.ListaConti)
					{
						// Each linked account is matched on both IdSottoconto and Tipo.
						LibreriaContabilita.Model.SaldiContabili saldoContabile = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
						// Apertura
						valoreApertura = valoreApertura + saldoContabile.Apertura;

						// Differenza
						valoreDiff = valoreDiff + (saldoContabile.Saldo - saldoContabile.Apertura);

						// Saldo
						valoreSaldo = valoreSaldo + saldoContabile.Saldo;
					}
				}
				origineRiga = LeggiValoreCEE("APA2");
				if (origineRiga.ListaConti != null && origineRiga.ListaConti.Count() > 0)
				{
					foreach (BilancioCEE.Model.Ceebilancioconti item in origineRiga.ListaConti)
					{
						LibreriaContabilita.Model.SaldiContabili saldoContabile = SaldiConti.First(x => x.IdConto == item.IdSottoconto && x.TipoConto == item.Tipo);
						// Apertura
						valoreApertura = valoreApertura + saldoContabile.Apertura;

						// Differenza
						valoreDiff = valoreDiff + (saldoContabile.Saldo - saldoContabile.Apertura);

						// Saldo
						valoreSaldo = valoreSaldo + saldoContabile.Saldo;
					}
				}

				// Caricamento automatico se target vuoto
				targetRiga = LeggiValoriNI(target, 1, false);
				// Fills rows only when row 1 column 01 is null or zero, so values already entered
				// are kept. Rows 1, 2 and 3 receive the opening, the change and the closing
				// balance in columns 01 and 03. For example, opening 1000 and closing 1200 give
				// 1000, 200 and 1200.
				if (Libreria.FunzioniNumeriche.IsNullOrZero(targetRiga.Valore01))
				{
					targetRiga.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(valoreApertura, 0);
					targetRiga.Valore03 = (int)Libreria.FunzioniNumeriche.Arrotonda(valoreApertura, 0);
					targetRiga = LeggiValoriNI(target, 2, false);
					targetRiga.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(valoreDiff, 0);
					targetRiga.Valore03 = (int)Libreria.FunzioniNumeriche.Arrotonda(valoreDiff, 0);
					targetRiga = LeggiValoriNI(target, 3, false);
					targetRiga.Valore01 = (int)Libreria.FunzioniNumeriche.Arrotonda(valoreSaldo, 0);
					targetRiga.Valore03 = (int)Libreria.FunzioniNumeriche.Arrotonda(valoreSaldo, 0);
				}
			}
		}
		#endregion
	}
}
