/*
 * Writes the agricultural section of the Uniemens file and the ANF, hiring/termination and
 * CIG-difference blocks, one XML-like element at a time through ScriviCampoUniemens. Nesting is
 * tracked in the shared SpaziFileUniemens counter: each opening tag is indented by
 * 3*(SpaziFileUniemens-1) spaces and then the counter is incremented, and each closing tag
 * decrements it before writing, so every open must be matched by a close. Problems found while
 * writing, such as missing contract, hiring or termination codes, are added to ListaUniemensErrori
 * rather than stopping the output. VediErroriFileUniemens can then sort that list and show it in a
 * report.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using Libreria;
using Uniemens.Model;

namespace Uniemens.VVModel
{
	public partial class UniemensVVM : ZENRELORModel
	{
		/// <summary>
		/// Corpo con tutti i dipendenti da inserire nel file
		/// </summary>
		/// <param name="record"></param>
		private void CorpoFileUniemensDipendentiPosAgri(Uniemenspaposizione record)
		{
			// Holds the fiscal code of the last worker whose 7, 8 or 9 pay line was written. It is
			// declared outside the employee loop, but it is always compared with the current
			// worker's code, so it only affects lines of the same worker.
			string? codicefiscalediretribspec = string.Empty;
			int? retribteorica = null, nummesicontribuzione = null;

			foreach (Uniemenspadipendenti recorddipendenti in record.ListaUniemenspadipendenti!)
			{
				// These carry the theoretical monthly pay and the number of contribution months
				// from a worker's "O" line to the worker's later lines, so they are reset for each
				// worker to keep values from crossing between workers.
				retribteorica = null;
				nummesicontribuzione = null;

				// The file is opened in append mode once per worker, so this worker's block goes
				// after whatever has already been written, and the file is closed when the
				// worker's block is done.
				using (StreamWriter writer = new(NomeFileUniemens, true))
				{
					writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunciaAgriIndividuale>");
					SpaziFileUniemens += 1;
					ScriviCampoUniemens(writer, "CodiceFiscaleLavoratore", recorddipendenti.CodiceFiscale);
					ScriviCampoUniemens(writer, "Cognome", recorddipendenti.Cognome);
					ScriviCampoUniemens(writer, "Nome", recorddipendenti.Nome);

					if (!FunzioniNumeriche.IsNullOrZero(recorddipendenti.CidaCodatrice))
						ScriviCampoUniemens(writer, "CIDACodatrice", recorddipendenti.CidaCodatrice!.Value.ToString());
					if (!FunzioniNumeriche.IsNullOrZero(recorddipendenti.AccantonamentoParziale))
						ScriviCampoUniemens(writer, "AccantonamentoParziale", recorddipendenti.AccantonamentoParziale!.Value.ToString());
					if (!FunzioniNumeriche.IsNullOrZero(recorddipendenti.AccantonamentoTotale))
						ScriviCampoUniemens(writer, "AccantonamentoTotale", recorddipendenti.AccantonamentoTotale!.Value.ToString());
					if (!string.IsNullOrEmpty(recorddipendenti.UnilavCod))
						ScriviCampoUniemens(writer, "UnilavCod", recorddipendenti.UnilavCod);

					// Lines are handled in list order, so the carry-over below and the 7/8/9
					// skipping both depend on which line comes first.
					foreach (var recordretribuzione in recorddipendenti.ListaUniemenspadipendentiretribuzione!)
					{
						// From 2023, when TipoManodopera is "2", an "O" line sets the values that
						// later lines inherit. For example, O with RetribTeoricaMens 1500 followed
						// by a line with RetribTeoricaMens 0 writes 1500 for both. This assigns to
						// the model objects, so the filled values stay on the records after the
						// file is written.
						if (AnnoCorrente >= 2023 && record.TipoManodopera! == "2")
						{
							if (recordretribuzione.CodiceRetribuzione! == "O")
							{
								retribteorica = recordretribuzione.RetribTeoricaMens;
								nummesicontribuzione = recordretribuzione.NumMensContr;
							}
							else
							{
								if (FunzioniNumeriche.IsNullOrZero(recordretribuzione.RetribTeoricaMens))
									recordretribuzione.RetribTeoricaMens = retribteorica;

								if (FunzioniNumeriche.IsNullOrZero(recordretribuzione.NumMensContr))
									recordretribuzione.NumMensContr = nummesicontribuzione;
							}
						}

						// A code 9 line with Retribuzione exactly 200 is treated as an ordinary
						// pay line: it is never skipped and keeps bridator own code instead of being
						// written as "O".
						bool isufficiofamiliare = false;
						if (recordretribuzione.CodiceRetribuzione == "9" &&
							recordretribuzione.Retribuzione == 200)
							isufficiofamiliare = true;

						#region retribuzione 7, 8 9
						// Skips any further 7, 8 or 9 line of a worker once one has been written.
						// For example, with lines O, 7, 8, the O line is written, the 7 line is
						// written as "O" plus TipoRetribParticolare 7, and the 8 line is left out.
						// The empty block is the skip.
						if (!string.IsNullOrEmpty(codicefiscalediretribspec) &&
							codicefiscalediretribspec == recorddipendenti.CodiceFiscale &&
							(recordretribuzione.CodiceRetribuzione! == "7" ||
							recordretribuzione.CodiceRetribuzione! == "8" ||
							recordretribuzione.CodiceRetribuzione! == "9")
							&& !isufficiofamiliare)
						{ }
						else
						{
							#region  <DatiAgriRetribuzione>
							writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiAgriRetribuzione>");
							SpaziFileUniemens += 1;
							// A two-digit format, so zone 5 is written as "05".
							ScriviCampoUniemens(writer, "ZonaTariffaria", recordretribuzione.ZonaTariffaria.ToString("00"));

							#region <TipoContratto>
							// When CodiceContratto is missing, the error is logged and the rest of
							// DatiAgriRetribuzione is still written without a TipoContratto
							// element.
							if (!string.IsNullOrEmpty(recordretribuzione.CodiceContratto)) // no vuoto !
							{
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<TipoContratto>");
								SpaziFileUniemens += 1;
								ScriviCampoUniemens(writer, "CodiceContratto", recordretribuzione.CodiceContratto);
								ScriviCampoUniemens(writer, "DichDeMinimis", recordretribuzione.DichDeMinimis.GetValueOrDefault() ? "S" : "N");
								// DichApprLiv23 is "S" only for the contract codes listed below,
								// and "N" for every other code.
								string dichApprLiv23 = "N";
								if (recordretribuzione.CodiceContratto == "113" ||
									recordretribuzione.CodiceContratto == "101" ||
									recordretribuzione.CodiceContratto == "103" ||
									recordretribuzione.CodiceContratto == "104" ||
									recordretribuzione.CodiceContratto == "105" ||
									recordretribuzione.CodiceContratto == "106" ||
									recordretribuzione.CodiceContratto == "107" ||
									recordretribuzione.CodiceContratto == "108" ||
									recordretribuzione.CodiceContratto == "109" ||
									recordretribuzione.CodiceContratto == "110" ||
									recordretribuzione.CodiceContratto == "115" ||
									recordretribuzione.CodiceContratto == "116" ||
									recordretribuzione.CodiceContratto == "114")
									dichApprLiv23 = "S";
								ScriviCampoUniemens(writer, "DichApprLiv23", dichApprLiv23);

								SpaziFileUniemens -= 1;
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</TipoContratto>");
							}
							else
								ListaUniemensErrori!.Add(new UniemensErrori
								{
									RagionprineVaneAzienda = AziendaCalcolata,
									RagionprineVaneDipendente = recorddipendenti.Cognome + " " + recorddipendenti.Nome,
									Errore = "Manca CodiceContratto"
								});
							#endregion
							#region <TipoRetribuzione>
							if (!string.IsNullOrEmpty(recordretribuzione.CodiceRetribuzione))
							{
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<TipoRetribuzione>");
								SpaziFileUniemens += 1;
								// A 7, 8 or 9 line is written with CodiceRetribuzione "O" and its
								// real code in TipoRetribParticolare. It also records the worker's
								// fiscal code, which makes the check above skip that worker's
								// later 7, 8 and 9 lines.
								if ((recordretribuzione.CodiceRetribuzione! == "7" ||
								recordretribuzione.CodiceRetribuzione! == "8" ||
								recordretribuzione.CodiceRetribuzione! == "9")
								&& !isufficiofamiliare)
								{
									codicefiscalediretribspec = recorddipendenti.CodiceFiscale;

									ScriviCampoUniemens(writer, "CodiceRetribuzione", "O");
									ScriviCampoUniemens(writer, "TipoRetribParticolare", recordretribuzione.CodiceRetribuzione);
								}
								else
									ScriviCampoUniemens(writer, "CodiceRetribuzione", recordretribuzione.CodiceRetribuzione);
								ScriviCampoUniemens(writer, "DichiaraAnticipazioni", recordretribuzione.DichiaraAnticipazioni ? "S" : "N");

								SpaziFileUniemens -= 1;
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</TipoRetribuzione>");
							}
							#endregion

							// NumeroGiornate is always written, with "0" used when it is null or
							// zero instead of leaving the element out.
							if (FunzioniNumeriche.IsNullOrZero(recordretribuzione.NumeroGiornate))
								ScriviCampoUniemens(writer, "NumeroGiornate", "0");
							else
								ScriviCampoUniemens(writer, "NumeroGiornate", recordretribuzione.NumeroGiornate.ToString());

							#region <PeriodoEventoFig>
							// Each event becomes one PeriodoEventoFig, and only the day of the
							// month is taken from its start and end dates.
							foreach (var recordeventi in recordretribuzione.ListaUniemenspadipendentiretribuzioneeventi!)
							{
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PeriodoEventoFig>");
								SpaziFileUniemens += 1;
								ScriviCampoUniemens(writer, "GiornoInizioEv", recordeventi.DataInizio.Day.ToString());
								ScriviCampoUniemens(writer, "GiornoFineEv", recordeventi.DataFine.Day.ToString());
								ScriviCampoUniemens(writer, "NumGiornateEv", recordeventi.Giorni!.ToString());
								ScriviCampoUniemens(writer, "ImportoCongEv", recordeventi.Importo!.ToString());
								if (!FunzioniNumeriche.IsNullOrZero(recordeventi.NumeroOre))
									ScriviCampoUniemens(writer, "NumOreEv", recordeventi.NumeroOre!.ToString());

								// The GestioneCISOA sub-block is written only when a CISOA
								// protocol number is present. Its other fields are then written as
								// they are.
								if (!string.IsNullOrEmpty(recordeventi.CISOANumProt))
								{
									writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<GestioneCISOA>");
									SpaziFileUniemens += 1;
									ScriviCampoUniemens(writer, "NumProtCisoa", recordeventi.CISOANumProt);
									ScriviCampoUniemens(writer, "NumAutCisoa", recordeventi.CISOANumAut);
									ScriviCampoUniemens(writer, "RetrGiornMP", recordeventi.CISOARetrGiornMP.ToString());
									ScriviCampoUniemens(writer, "NumGiornLavMP", recordeventi.CISOANumGiornLavMP.ToString());
									ScriviCampoUniemens(writer, "TipoRetrLav", recordeventi.CISOATipoRetrLav!);
									SpaziFileUniemens -= 1;
									writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</GestioneCISOA>");
								}
								SpaziFileUniemens -= 1;
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PeriodoEventoFig>");
							}
							#endregion

							// CodiceIstatFondo and DataAssunzione are written for every line,
							// while DataCessazione is written only when it is non-null and
							// non-zero.
							ScriviCampoUniemens(writer, "CodiceIstatFondo", recordretribuzione.CodiceIstatFondo!);

							ScriviCampoUniemens(writer, "DataAssunzione", DataUniemens(recordretribuzione.DataAssunzione));

							if (!FunzioniNumeriche.IsNullOrZero(recordretribuzione.DataCessazione))
								ScriviCampoUniemens(writer, "DataCessazione", DataUniemens(recordretribuzione.DataCessazione!.Value));

							#region  <PartTimeGOR>
							if (!string.IsNullOrEmpty(recordretribuzione.CodicePartTimeGOR))
							{
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<PartTimeGOR>");
								SpaziFileUniemens += 1;
								ScriviCampoUniemens(writer, "CodicePartTimeGOR", recordretribuzione.CodicePartTimeGOR);
								ScriviCampoUniemens(writer, "OrePartTimeGOR", recordretribuzione.OrePartTimeGOR.ToString());
								SpaziFileUniemens -= 1;
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</PartTimeGOR>");
							}
							#endregion

							// The theoretical daily pay is written only when TipoManodopera is
							// "1". The monthly value and the contribution months below do not
							// depend on the manpower type.
							if (record.TipoManodopera! == "1")
							{
								if (!FunzioniNumeriche.IsNullOrZero(recordretribuzione.RetribTeoricaGiorn))
									ScriviCampoUniemens(writer, "RetribTeoricaGiorn", recordretribuzione.RetribTeoricaGiorn!.Value.ToString());
							}

							if (!FunzioniNumeriche.IsNullOrZero(recordretribuzione.RetribTeoricaMens))
								ScriviCampoUniemens(writer, "RetribTeoricaMese", recordretribuzione.RetribTeoricaMens!.Value.ToString());


							if (!FunzioniNumeriche.IsNullOrZero(recordretribuzione.NumMensContr))
							ScriviCampoUniemens(writer, "NumMensContr", recordretribuzione.NumMensContr!.Value.ToString());

							#region IMPORTI
							if (!FunzioniNumeriche.IsNullOrZero(recordretribuzione.RetribPersaMese))
								ScriviCampoUniemens(writer, "RetribPersaMese", recordretribuzione.RetribPersaMese!.Value.ToString());
							if (!FunzioniNumeriche.IsNullOrZero(recordretribuzione.Retribuzione))
								ScriviCampoUniemens(writer, "Retribuzione", recordretribuzione.Retribuzione!.Value.ToString());

							if (!FunzioniNumeriche.IsNullOrZero(recordretribuzione.PercRetribTFRPrevCompl))
								ScriviCampoUniemens(writer, "PercRetribTFRPrevCompl", recordretribuzione.PercRetribTFRPrevCompl.ToString()!);
							#endregion

							#region <AgevolazioneAGR>
							if (!string.IsNullOrEmpty(recordretribuzione.AgevolazioneCodice))
							{
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<AgevolazioneAGR>");
								SpaziFileUniemens += 1;
								ScriviCampoUniemens(writer, "CodAGIO", recordretribuzione.AgevolazioneCodice);
								ScriviCampoUniemens(writer, "DichGiovAgr", recordretribuzione.AgevolazioneDich.GetValueOrDefault() ? "S" : "N");
								SpaziFileUniemens -= 1;
								writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</AgevolazioneAGR>");
							}
							#endregion

							// CategoriaContrattuale uses two digits, like ZonaTariffaria. Area,
							// Livello and the three S/N flags are always written.
							ScriviCampoUniemens(writer, "CategoriaContrattuale", recordretribuzione.CategoriaContrattuale.ToString("00"));
							#region LAVORATORE ADULTO
							ScriviCampoUniemens(writer, "Area", recordretribuzione.Area.ToString());
							ScriviCampoUniemens(writer, "Livello", recordretribuzione.Livello!.ToString());
							#endregion

							ScriviCampoUniemens(writer, "FlagRiallineamento", recordretribuzione.FlagRiallineamento ? "S" : "N");
							#region
							ScriviCampoUniemens(writer, "FlagEmersioneLav", recordretribuzione.FlagEmersioneLav ? "S" : "N");
							#endregion
							#region
							ScriviCampoUniemens(writer, "FlagDimissioni", recordretribuzione.FlagDimissioni ? "S" : "N");
							#endregion

							// Closes DatiAgriRetribuzione at the indent level where it was opened.
							// Any extra increment left unmatched above would shift every later
							// line of the file.
							SpaziFileUniemens -= 1;
							writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiAgriRetribuzione>");
							#endregion
						}
						#endregion
					}

					SpaziFileUniemens -= 1;
					writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunciaAgriIndividuale>");
				}
			}
		}

		/// <summary>
		/// Returns true only when the user chooses to look at the errors. In that case swfinito is
		/// also set and the report is shown as a modal dialog.
		/// </summary>
		private bool VediErroriFileUniemens()
		{
			bool primoe = false;
			if (MessageBox.Show("Attenzione esistono degli errori. Li vuoi verificare prima di proseguire?", InfoGlobali.TitoloMessaggio,
					MessageBoxButton.YesNo, MessageBoxImage.Information, MessageBoxResult.Yes) == MessageBoxResult.Yes)
			{
				#region elenco
				swfinito = true;
				primoe = true;
				Main.ParametriReport pr = new();
				List<Main.ParametriReport> lpr = new();
				// The report heading is built from the month description and the current year.
				Main.ParametriReport perportare = new()
				{
					Nome = "Intestazione",
					Valore = "Stampa controllo errori uniemens " +
					" Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente
				};
				lpr.Add(perportare);

				// Replaces ListaUniemensErrori with a new collection sorted by company and then by
				// worker name, so the shared field keeps that order after this call.
				ListaUniemensErrori = new(from z in ListaUniemensErrori!
				                          orderby z.RagionprineVaneAzienda, z.RagionprineVaneDipendente
				                          select z);
				Main.ElsatixRepo lp = new("Uniemens", ListaUniemensErrori, "UniemensStampaErrori.rdlc", lpr);
				lp.ShowDialog();
				#endregion
			}

			return primoe;
		}

		/// <summary>
		/// Writes nothing when AssegniTabella is null or empty. Otherwise it writes an ANF block
		/// with the table, the household count and the class.
		/// </summary>
		private void AssegniUniemens(StreamWriter writer, Uniemens.Model.Uniemens recorduniemens)
		{
			if (string.IsNullOrEmpty(recorduniemens.AssegniTabella))
				return;

			writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<ANF>");
			SpaziFileUniemens += 1;
			ScriviCampoUniemens(writer, "TabANF", recorduniemens.AssegniTabella);
			ScriviCampoUniemens(writer, "NumANF", recorduniemens.AssegniNucleo.ToString());
			ScriviCampoUniemens(writer, "ClasseANF", recorduniemens.AssegniLivello.ToString());
			SpaziFileUniemens -= 1;
			writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</ANF>");
		}

		/// <summary>
		/// DateMese gives the bounds of the current month, and a hiring or termination date is
		/// reported only when it falls within them, both ends inclusive.
		/// </summary>
		private void AssunzioneCessazioneUniemens(StreamWriter writer, Uniemens.Model.Uniemens recorduniemens)
		{
			InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out var dal, out var al);
			if (recorduniemens.DataAssunzione.HasValue)
			{
				var d = recorduniemens.DataAssunzione.Value;
				if (d >= dal && d <= al)
				{
					// The tags here are written without changing SpaziFileUniemens, so the child
					// fields share the indentation of the enclosing tags.
					writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Assunzione>");
					ScriviCampoUniemens(writer, "GiornoAssunzione", d.Day.ToString());
					ScriviCampoUniemens(writer, "TipoAssunzione", recorduniemens.TipoAssunzione!);
					// MatricolaProvenienza is added only after 2008 and only for hiring types "2"
					// and "2T".
					if (AnnoCorrente > 2008)
					{
						if (recorduniemens.TipoAssunzione! == "2" || recorduniemens.TipoAssunzione! == "2T")
							ScriviCampoUniemens(writer, "MatricolaProvenienza", recorduniemens.MatricolaProvenienza!);
					}
					writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Assunzione>");

					// The element has already been written at this point, so a missing
					// TipoAssunzione is logged after the fact.
					if (string.IsNullOrEmpty(recorduniemens.TipoAssunzione))
						ListaUniemensErrori!.Add(new UniemensErrori
						{
							RagionprineVaneAzienda = AziendaCalcolata,
							RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome,
							Errore = "Manca TipoAssunzione"
						});
				}
			}
			if (recorduniemens.DataCessazione.HasValue)
			{
				var d = recorduniemens.DataCessazione.Value;
				if (d >= dal && d <= al)
				{
					writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<Cessazione>");
					ScriviCampoUniemens(writer, "GiornoCessazione", d.Day.ToString());
					ScriviCampoUniemens(writer, "TipoCessazione", recorduniemens.TipoCessazione!);
					writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</Cessazione>");

					// In the same way, an empty TipoCessazione is logged after the Cessazione
					// element has been written.
					if (string.IsNullOrEmpty(recorduniemens.TipoCessazione))
						ListaUniemensErrori!.Add(new UniemensErrori
						{
							RagionprineVaneAzienda = AziendaCalcolata,
							RagionprineVaneDipendente = recorduniemens.Cognome + " " + recorduniemens.Nome,
							Errore = "Manca TipoCessazione"
						});
				}
			}
		}

		private void ChiudiCIGPregressaUniemens(StreamWriter writer, ObservableCollection<Uniemenscig> lcig, string annomese)
		{
			// Only CIG records for the given year-month with Settimana 0 are written, each as its
			// own DifferenzeAccreditoCIG block.
			foreach (Uniemenscig recordcig in lcig.Where(z => z.AnnoMese == annomese && z.Settimana == 0))
			{
				writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "<DifferenzeAccreditoCIG>");
				SpaziFileUniemens += 1;
				ScriviCampoUniemens(writer, "CodiceEventoCIG", recordcig.CodiceEvento);
				ScriviCampoUniemens(writer, "DiffAccreditoCIG", recordcig.DifferenzeAccredito.ToString());
				SpaziFileUniemens -= 1;
				writer.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + "</DifferenzeAccreditoCIG>");
			}
		}
	}
}
