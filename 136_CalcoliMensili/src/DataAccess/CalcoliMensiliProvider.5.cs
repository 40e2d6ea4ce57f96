using CalcoliMensili.Model;
using ConsolidamentoCedolini.Model;
using Controlli;
using Deleghe.Model;
using GestioneAnagrafica.Model;
using LibreriaPaghe.Model;
using Libreria;
using Libreria.Model;
using Main;
using System.Collections.Generic;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using System.Linq;

namespace CalcoliMensili.DataAccess {
	public partial class CalcoliMensiliProvider {

		internal Anagrafica CaricaAnagraficaAzienda(int idazienda) {
			Anagrafica anag = new Anagrafica();
			using (var context = new LibreriaDBContext()) {
				// If the company does not exist, an empty registry object is returned instead of
				// null.
				var recordaziende = context.aziende.Include("anagrafica").FirstOrDefault(x => x.Id == idazienda);
				if (recordaziende != null) GestioneDB.CopiaProprieta(recordaziende.anagrafica, anag);
			}
			return anag;
		}

		/// <summary>
		/// Returns false at the first failed save, without rolling back what has already been
		/// written.
		/// </summary>
		internal bool SalvaDati(ObservableCollection<Posizioni> listaposizioni,
								ObservableCollection<Uniemenscollaboratori> listacollaboratori,
								ObservableCollection<Tributi> listatributi,
								ObservableCollection<Prospetticontabili> listaprospetticontabili,
								ObservableCollection<Uniemenspaposizione> listaposizioniuniemenspa,
								ObservableCollection<Cedolinicommittenti> listacedolinicommittenti) {

			using (var context = new LibreriaDBContext()) {
				// With automatic change detection off, the records are only ever added, and the
				// back-link update on the tributi offsets depends on the save helper detecting
				// changes itself.
				context.ChangeTracker.AutoDetectChangesEnabled = false;

				foreach (var posizione in listaposizioni) {

					if (posizione.Dipendenti != null) {

						foreach (var dipendente in posizione.Dipendenti) {

							var recorddipendenti = new uniemensdipendenti();
							GestioneDB.CopiaProprieta(dipendente, recorddipendenti);
							context.uniemensdipendenti.Add(recorddipendenti);
							// Every insert is saved at once so bridator generated Id is available; a
							// failed save returns false, and records already saved in earlier
							// calls stay in the database.
							if (!GestioneDB.Salvadati(context)) return false;

							if (dipendente.Tags != null) {

								foreach (var tag in dipendente.Tags) {
									var recordtag = new uniemenstag();
									GestioneDB.CopiaProprieta(tag, recordtag);
									recordtag.uniemensdipendenti = recorddipendenti;
									context.uniemenstag.Add(recordtag);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.MesePrecedente != null) {

								foreach (var mp in dipendente.MesePrecedente) {

									var recordmp = new uniemensmeseprec();
									GestioneDB.CopiaProprieta(mp, recordmp);
									recordmp.uniemensdipendenti = recorddipendenti;
									context.uniemensmeseprec.Add(recordmp);
									if (!GestioneDB.Salvadati(context)) return false;
									// Copies the generated key back so the day records below can
									// reference it by id.
									mp.Id = recordmp.Id;

									// Unlike the other lists, Settimane and UniemensGiorno here
									// are not checked for null; a null list throws.
									if (mp.Settimane.Count() > 0) {
										foreach (var s in mp.Settimane) {
											var recording = new uniemenssettimane();
											GestioneDB.CopiaProprieta(s, recording);
											recording.uniemensmeseprec = recordmp;
											context.uniemenssettimane.Add(recording);
											if (!GestioneDB.Salvadati(context)) return false;
										}
									}
									if (mp.UniemensGiorno.Count() > 0) {
										foreach (var giorno in mp.UniemensGiorno) {

											var recordgiorno = new uniemensgiorno();
											GestioneDB.CopiaProprieta(giorno, recordgiorno);
											// This uses the raw foreign key instead of a
											// navigation property, so it depends on mp.Id being
											// set from the saved previous-month record above.
											recordgiorno.IdUniemensmeseprec = mp.Id;
											context.uniemensgiorno.Add(recordgiorno);
											
											// Details are attached through navigation properties,
											// so the single save after this loop inserts the day
											// and bridator details together.
											foreach (var dettagliogiorno in giorno.Uniemensgiornodettaglio) {
												var recordgiornodettaglio = new uniemensgiornodettaglio();
												GestioneDB.CopiaProprieta(dettagliogiorno, recordgiornodettaglio);
												recordgiornodettaglio.uniemensgiorno = recordgiorno;
												context.uniemensgiornodettaglio.Add(recordgiornodettaglio);
											}

											if (!GestioneDB.Salvadati(context)) return false;
										}
									}
								}
							}

							if (dipendente.Settimane != null) {
								foreach (var settimane in dipendente.Settimane) {
									var recordsettimane = new uniemenssettimane();
									GestioneDB.CopiaProprieta(settimane, recordsettimane);
									recordsettimane.uniemensdipendenti = recorddipendenti;
									context.uniemenssettimane.Add(recordsettimane);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.UniemensGiorno != null) {
								foreach (var giorno in dipendente.UniemensGiorno) {

									var recordgiorno = new uniemensgiorno();
									GestioneDB.CopiaProprieta(giorno, recordgiorno);
									recordgiorno.uniemensdipendenti = recorddipendenti;
									context.uniemensgiorno.Add(recordgiorno);

									foreach (var dettagliogiorno in giorno.Uniemensgiornodettaglio) {
										var recordgiornodettaglio = new uniemensgiornodettaglio();
										GestioneDB.CopiaProprieta(dettagliogiorno, recordgiornodettaglio);
										recordgiornodettaglio.uniemensgiorno = recordgiorno;
										context.uniemensgiornodettaglio.Add(recordgiornodettaglio);
									}

									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.Uniemensdifferenzeaccredito != null) {
								foreach (var differenzeaccredito in dipendente.Uniemensdifferenzeaccredito) {
									var recorddifferenzeaccredito = new uniemensdifferenzeaccredito();
									GestioneDB.CopiaProprieta(differenzeaccredito, recorddifferenzeaccredito);
									recorddifferenzeaccredito.uniemensdipendenti = recorddipendenti;
									context.uniemensdifferenzeaccredito.Add(recorddifferenzeaccredito);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.Variazioni != null) {
								foreach (var variazioni in dipendente.Variazioni) {
									var recordvariazioni = new uniemensvariazioni();
									GestioneDB.CopiaProprieta(variazioni, recordvariazioni);
									recordvariazioni.uniemensdipendenti = recorddipendenti;
									context.uniemensvariazioni.Add(recordvariazioni);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.CigPregressa != null) {
								foreach (var cig in dipendente.CigPregressa) {
									var recordcig = new uniemenscig();
									GestioneDB.CopiaProprieta(cig, recordcig);
									recordcig.uniemensdipendenti = recorddipendenti;
									context.uniemenscig.Add(recordcig);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.Autorizzazioni != null) {
								foreach (var autorizzazioni in dipendente.Autorizzazioni) {
									var recordautorizzazioni = new uniemensautorizcig();
									GestioneDB.CopiaProprieta(autorizzazioni, recordautorizzazioni);
									recordautorizzazioni.uniemensdipendenti = recorddipendenti;
									context.uniemensautorizcig.Add(recordautorizzazioni);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.InfoAgg != null) {
								foreach (var infoagg in dipendente.InfoAgg) {
									var recordinfoagg = new uniemensinfoagg();
									GestioneDB.CopiaProprieta(infoagg, recordinfoagg);
									recordinfoagg.uniemensdipendenti = recorddipendenti;
									context.uniemensinfoagg.Add(recordinfoagg);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.Uniemenseventicig != null) {
								foreach (var eventi in dipendente.Uniemenseventicig) {
									var recordeventi = new uniemenseventicig();
									GestioneDB.CopiaProprieta(eventi, recordeventi);
									recordeventi.uniemensdipendenti = recorddipendenti;
									context.uniemenseventicig.Add(recordeventi);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

						}

						if (posizione.Denuncia != null) {
							var recorddenunciaaz = new uniemensazienda();
							GestioneDB.CopiaProprieta(posizione.Denuncia, recorddenunciaaz);
							context.uniemensazienda.Add(recorddenunciaaz);
							if (!GestioneDB.Salvadati(context)) return false;
							// The declaration must be saved first so bridator generated Id can be used
							// for the CIG rows and the union-count lookup below.
							posizione.Denuncia.Id = recorddenunciaaz.Id;

							if (posizione.Denuncia.Tags != null) {

								foreach (var tag in posizione.Denuncia.Tags) {
									var recordtag = new uniemenstag();
									GestioneDB.CopiaProprieta(tag, recordtag);
									recordtag.uniemensazienda = recorddenunciaaz;
									context.uniemenstag.Add(recordtag);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (posizione.Denuncia.UniemensCIGAzienda != null) {

								foreach (var cigaz in posizione.Denuncia.UniemensCIGAzienda) {
									var recordcigaz = new uniemenscigazienda();
									GestioneDB.CopiaProprieta(cigaz, recordcigaz);
									// Dependent rows are linked by id, so the parent must be saved
									// first and bridator generated Id read back.
									recordcigaz.IdUniemensAzienda = posizione.Denuncia.Id;
									context.uniemenscigazienda.Add(recordcigaz);
									if (!GestioneDB.Salvadati(context)) return false;

									// Each CIG tag is linked to both the company declaration and
									// the CIG row. Throws if Tags is null.
									foreach (var tag in cigaz.Tags) {
										var recordtag = new uniemenstag();
										GestioneDB.CopiaProprieta(tag, recordtag);
										recordtag.uniemensazienda = recorddenunciaaz;
										recordtag.uniemenscigazienda = recordcigaz;
										context.uniemenstag.Add(recordtag);
										if (!GestioneDB.Salvadati(context)) return false;
									}
								}
							}

							if (posizione.ListaSindacati != null) {
								// Builds the year-month key as four digits plus two, e.g. Anno
								// 2023 and Mese 4 give "202304".
								var annomese = posizione.Denuncia.Anno.ToString("0000") + posizione.Denuncia.Mese.ToString("00");
								foreach (var recordrs in posizione.ListaSindacati) {
									// Union counts are grouped per company declaration,
									// year-month, contract code and federation code. A row that
									// already exists is reused and incremented, so two entries
									// with the same key add up instead of creating a duplicate.
									var recordsindacati = context.uniemenssindacati.FirstOrDefault(x => x.IdUniemensAzienda == posizione.Denuncia.Id && x.AnnoMese == annomese && x.CodiceContratto == recordrs.CodiceContratto && x.CodiceFederazione == recordrs.CodiceFederazione);
									if (recordsindacati == null) {
										recordsindacati = new uniemenssindacati();
										recordsindacati.IdUniemensAzienda = posizione.Denuncia.Id;
										recordsindacati.AnnoMese = annomese;
										recordsindacati.CodiceContratto = recordrs.CodiceContratto;
										recordsindacati.CodiceFederazione = recordrs.CodiceFederazione;
										context.uniemenssindacati.Add(recordsindacati);
									}

									// The cast to short overflows silently if a single increment
									// or the running total goes beyond 32767 members.
									recordsindacati.NumeroIscritti += (short)recordrs.ListaDipendenti.Count();
									// The RSA count keeps bridator nullable type through
									// AggiungiValore, adding only the employees flagged swRSA.
									recordsindacati.NumeroIscrittiRSA = (short?)((int?)recordsindacati.NumeroIscrittiRSA).AggiungiValore(recordrs.ListaDipendenti.Where(x => x.swRSA).Count());

								}
							}

						}

					}

				}

				foreach (var collaboratore in listacollaboratori) {
					var recordcollaboratori = new uniemenscollaboratori();
					GestioneDB.CopiaProprieta(collaboratore, recordcollaboratori);
					context.uniemenscollaboratori.Add(recordcollaboratori);
					if (!GestioneDB.Salvadati(context)) return false;
				}

				#region TributiSalva

				foreach (var tributo in listatributi) {
					// Only tributi with Id 0 are inserted; ones that already have an Id keep it
					// and are used only as targets for the offsets below.
					if (tributo.Id == 0) {
						var recordtributi = new tributi();
						GestioneDB.CopiaProprieta(tributo, recordtributi);
						context.tributi.Add(recordtributi);
						if (!GestioneDB.Salvadati(context)) return false;
						// The generated Id is copied back onto the model so the offset pass can
						// use it as IdTributi.
						tributo.Id = recordtributi.Id;
					}
				}

				// This runs as a separate pass after every new tributo is saved, because an offset
				// can point by CodiceHash to a tributo later in the list whose Id must already be
				// set.
				foreach (var tributi in listatributi) {
					if (tributi.Utilizzi != null) {
						foreach (var  tudarec in tributi.Utilizzi) {
							var recordtributiutilizzo = new tributiutilizzo();
							recordtributiutilizzo.IdTributi = tributi.Id;
							// First throws if no tributo in the list has this hash. When both
							// HashProvenienza and IdTributoProvenienza are set, the explicit id on
							// the next line overrides the one found by hash.
							if (tudarec.HashProvenienza != null) recordtributiutilizzo.IdTributoProvenienza = listatributi.First(x=> x.CodiceHash == tudarec.HashProvenienza).Id;
							if (tudarec.IdTributoProvenienza != null) recordtributiutilizzo.IdTributoProvenienza = tudarec.IdTributoProvenienza;
							recordtributiutilizzo.Importo = tudarec.Importo;
							recordtributiutilizzo.Provenienza = tudarec.Provenienza;
							context.tributiutilizzo.Add(recordtributiutilizzo);
							if (!GestioneDB.Salvadati(context)) return false;

							if (tudarec.IdTributoProvenienza != null) {
								var recordtributiutilizzoau = new tributiutilizzo();
								recordtributiutilizzoau.IdTributi = recordtributiutilizzo.IdTributoProvenienza.Value;
								recordtributiutilizzoau.IdTributoProvenienza = recordtributiutilizzo.IdTributi;
								recordtributiutilizzoau.Importo = recordtributiutilizzo.Importo;
								// The mirrored row swaps the two tributo ids and links back to the
								// first row through IdUtilizzoProvenienza, so an offset is stored
								// once from each side. Provenienza "AF" on the first row becomes
								// "AD" on bridator mirror; any other code is copied unchanged.
								recordtributiutilizzoau.Provenienza = recordtributiutilizzo.Provenienza == "AF" ? "AD" : recordtributiutilizzo.Provenienza;
								recordtributiutilizzoau.IdUtilizzoProvenienza = recordtributiutilizzo.Id;
								context.tributiutilizzo.Add(recordtributiutilizzoau);
								if (!GestioneDB.Salvadati(context)) return false;
								// The first row needs the mirror's generated Id, which exists only
								// after the previous save, so a second save is required to write
								// the back-link.
								recordtributiutilizzo.IdUtilizzoProvenienza = recordtributiutilizzoau.Id;
							    if (!GestioneDB.Salvadati(context)) return false;
							}

						}
					}
				}

				#endregion

				#region ProspettiSalva

				foreach (var prospetti in listaprospetticontabili) {
					// Only summaries with at least one detail row are saved. Throws if
					// ProspettiContabiliDettaglio is null.
					if (prospetti.ProspettiContabiliDettaglio.Count() != 0) {
						var recordprospetticontabili = new prospetticontabili();
						recordprospetticontabili.IdAziendeAttivita = prospetti.IdAziendeAttivita;
						recordprospetticontabili.IdRapportoLavoro = prospetti.IdRapportoLavoro;
						recordprospetticontabili.IdQualifica = prospetti.IdQualifica;
						recordprospetticontabili.IdCentroCosto = prospetti.IdCentroCosto;
						recordprospetticontabili.Anno = prospetti.Anno;
						recordprospetticontabili.Mese = prospetti.Mese;
						recordprospetticontabili.TipoElaborazione = prospetti.TipoElaborazione;
						recordprospetticontabili.prospetticontabilidettaglio = new List<prospetticontabilidettaglio>();
						foreach (var prospettiDettaglio in prospetti.ProspettiContabiliDettaglio) {
							var recordprospetticontabilidettaglio = new prospetticontabilidettaglio();
							recordprospetticontabilidettaglio.Sezione = prospettiDettaglio.Sezione;
							recordprospetticontabilidettaglio.SottoSezione = prospettiDettaglio.SottoSezione;
							recordprospetticontabilidettaglio.Rigo = prospettiDettaglio.Rigo;
							recordprospetticontabilidettaglio.Valore1 = prospettiDettaglio.Valore1;
							recordprospetticontabilidettaglio.Valore2 = prospettiDettaglio.Valore2;
							recordprospetticontabilidettaglio.Descrizione = prospettiDettaglio.Descrizione;
							recordprospetticontabili.prospetticontabilidettaglio.Add(recordprospetticontabilidettaglio);
						}

						// Computes the CI row 5 value as row 1 minus rows 2, 3 and 4, with a
						// missing row counting as zero. For example 1000 - 200 - 50 - 0 = 750. The
						// row is added only when the result is non-zero.
						var imponibilecalcoli = LeggiRigoProspetto(prospetti.ProspettiContabiliDettaglio, "CI", 1);
						imponibilecalcoli -= LeggiRigoProspetto(prospetti.ProspettiContabiliDettaglio, "CI", 2);
						imponibilecalcoli -= LeggiRigoProspetto(prospetti.ProspettiContabiliDettaglio, "CI", 3);
						imponibilecalcoli -= LeggiRigoProspetto(prospetti.ProspettiContabiliDettaglio, "CI", 4);
						if (!imponibilecalcoli.IsNullOrZero()) {
							var recordprospetticontabilidettaglio = new prospetticontabilidettaglio();
							recordprospetticontabilidettaglio.Sezione = "CI";
							recordprospetticontabilidettaglio.Rigo = 5;
							recordprospetticontabilidettaglio.Valore1 = imponibilecalcoli;
							recordprospetticontabili.prospetticontabilidettaglio.Add(recordprospetticontabilidettaglio);
						}

						context.prospetticontabili.Add(recordprospetticontabili);
						if (!GestioneDB.Salvadati(context)) return false;
					}
				}

				#endregion

				#region Posizioni Aggiuntive

				foreach (var posizione in listaposizioniuniemenspa) {
					var recorduniemenspaposizione = new uniemenspaposizione();
					GestioneDB.CopiaProprieta(posizione, recorduniemenspaposizione);
					context.uniemenspaposizione.Add(recorduniemenspaposizione);
					if (!GestioneDB.Salvadati(context)) return false;
					// Each level writes bridator generated Id back to the model before bridator children are
					// saved, since children reference the parent only by id.
					posizione.Id = recorduniemenspaposizione.Id;

					foreach (var dipendente in posizione.ListaUniemenspadipendenti) {
						var recorduniemenspadipendenti = new uniemenspadipendenti();
						GestioneDB.CopiaProprieta(dipendente, recorduniemenspadipendenti);
						recorduniemenspadipendenti.IdUniemenspaposizione = posizione.Id;
						context.uniemenspadipendenti.Add(recorduniemenspadipendenti);
						if (!GestioneDB.Salvadati(context)) return false;
						dipendente.Id = recorduniemenspadipendenti.Id;

						foreach (var retribuzione in dipendente.ListaUniemenspadipendentiretribuzione) {
							var recorduniemenspadipendentiretribuzione = new uniemenspadipendentiretribuzione();
							GestioneDB.CopiaProprieta(retribuzione, recorduniemenspadipendentiretribuzione);
							recorduniemenspadipendentiretribuzione.IdUniemenspadipendenti = dipendente.Id;
							context.uniemenspadipendentiretribuzione.Add(recorduniemenspadipendentiretribuzione);
							if (!GestioneDB.Salvadati(context)) return false;
							retribuzione.Id = recorduniemenspadipendentiretribuzione.Id;

							foreach (var eventi in retribuzione.ListaUniemenspadipendentiretribuzioneeventi) {
								var recorduniemenspadipendentiretribuzioneeventi = new uniemenspadipendentiretribuzioneeventi();
								GestioneDB.CopiaProprieta(eventi, recorduniemenspadipendentiretribuzioneeventi);
								recorduniemenspadipendentiretribuzioneeventi.IdUniemenspadipendentiretribuzione = retribuzione.Id;
								context.uniemenspadipendentiretribuzioneeventi.Add(recorduniemenspadipendentiretribuzioneeventi);
								if (!GestioneDB.Salvadati(context)) return false;
							}
						}
					}

				}

				#endregion

				#region Ritenute Committenti Salva

				// Payslips and their tax rows are only added here, then written together by the
				// final save below. The tax rows go through the navigation collection, so it must
				// be initialized on the new record.
				foreach (var cedolinocommittente in listacedolinicommittenti) {
					var recordcedolinicommittenti = new cedolinicommittenti();
					GestioneDB.CopiaProprieta(cedolinocommittente, recordcedolinicommittenti);
					context.cedolinicommittenti.Add(recordcedolinicommittenti);
					foreach (var tributi in cedolinocommittente.ListaTributi) {
						var recordtributicommittenti = new tributicommittenti();
						GestioneDB.CopiaProprieta(tributi, recordtributicommittenti);
						recordcedolinicommittenti.tributicommittenti.Add(recordtributicommittenti);
					}
				}


				#endregion

				if (!GestioneDB.Salvadati(context)) return false;
			}

			return true;

		}

		#region DaControllare

		/// <summary>
		/// Returns Valore1 of the first detail matching section and row, or 0 if there is no match
		/// or Valore1 is null.
		/// </summary>
		private decimal LeggiRigoProspetto(ObservableCollection<CalcoliMensili.Model.Prospetticontabilidettaglio> listaprospetticontabilidettaglio, string sezione, int rigo) {
			decimal retName = default;
			var recordprospettidettaglio = listaprospetticontabilidettaglio.FirstOrDefault(z => z.Sezione == sezione && z.Rigo == rigo);
			if (recordprospettidettaglio != null) if (!recordprospettidettaglio.Valore1.IsNullOrZero()) retName = recordprospettidettaglio.Valore1.Value;
			return retName;
		}

		#endregion

    }
	
}
