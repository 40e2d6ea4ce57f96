/*
 * Builds a revenue summary and a data export for one accommodation structure from the fiscal
 * documents in the database. The constructor loads two lookup lists once: every customer/supplier
 * with a non-null htlTipoCliente, and every channel. These lists feed the selection sources
 * (CaricaClifor, CaricaCanali) and the name lookups inside CaricaCassa and EsportaDati. Those two
 * methods build a deferred query on cassa, add optional filters, and run it inside their own
 * context. They then keep or drop each row by the direct-customer rule and total the detail lines
 * of each document. Results are sorted by document date and then by the document reference text.
 */
using LibreriaHotel;
using Libreria.DataContext;
using Libreria.Model;
using RiepilogoFatturato.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Model = RiepilogoFatturato.Model;
using Microsoft.EntityFrameworkCore;


namespace RiepilogoFatturato.DataAccess
{
	public class RiepilogoFatturatoProvider
	{
		/// <summary>
		/// Cached model copies of customers that have an htlTipoCliente. A document whose customer
		/// is not in this list gets no customer code or name in the results, and no commission.
		/// </summary>
		private ObservableCollection<Model.Clifor> listaclifor;
		/// <summary>
		/// Cached model copies of all channels. Both channels and markets are looked up in this one
		/// list; CaricaCanali tells them apart by Tipo.
		/// </summary>
		private ObservableCollection<Model.Canali> listacanali;



		/// <summary>
		/// Reads both lookup lists once with a short-lived context. Later database changes are not
		/// seen until a new provider is created.
		/// </summary>
		public RiepilogoFatturatoProvider()
		{
			listaclifor = new ObservableCollection<Model.Clifor>();
			listacanali = new ObservableCollection<Model.Canali>();
			listaclifor = new ObservableCollection<Model.Clifor>();

			using (LibreriaDBContext DBR = new LibreriaDBContext())
			{
				// The Include loads the related anagrafica with each row, because its
				// RagionprineVane is read right after the copy.
				foreach (var item in DBR.clifor.Include("anagrafica").Where(x => x.htlTipoCliente != null))
				{
					Model.Clifor itemclifor = new Model.Clifor();
					Libreria.GestioneDB.CopiaProprieta(item, itemclifor);
					// The display name comes from the related anagrafica, not from the clifor row
					// itself.
					itemclifor.RagionprineVane = item.anagrafica.RagionprineVane;
					listaclifor.Add(itemclifor);
				}

				listacanali = new ObservableCollection<Model.Canali>();
				foreach (var item in DBR.canali)
				{
					Model.Canali itemcanale = new Model.Canali();
					Libreria.GestioneDB.CopiaProprieta(item, itemcanale);
					listacanali.Add(itemcanale);
				}
			}


		}
		/// <summary>
		/// Returns the cached list itself, not a copy. Changes made by the caller therefore show up
		/// in the lookups used by CaricaCassa and EsportaDati.
		/// </summary>
		internal ObservableCollection<Model.Clifor> CaricaClifor()
		{



			return listaclifor;


		}

		/// <summary>
		/// Builds a new list from the cached channels whose Tipo equals the argument, leaving the
		/// cache untouched. A tipo that matches nothing gives a list holding only the blank entry.
		/// </summary>
		internal ObservableCollection<Model.Canali> CaricaCanali(string tipo)
		{

			ObservableCollection<Model.Canali> canali = new ObservableCollection<Model.Canali>(listacanali.Where(x => x.Tipo == tipo));
			// The blank first entry lets the user pick no channel. The report methods ignore a
			// channel or market filter whose Id is 0.
			canali.Insert(0, new Model.Canali());
			return canali;



		}
		/// <summary>
		/// Unlike customers and channels, structures are read fresh from the database on every
		/// call.
		/// </summary>
		internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
		{
			ObservableCollection<Model.Strutturericettive> listastrutture = new ObservableCollection<Model.Strutturericettive>();

			using (LibreriaDBContext DBR = new LibreriaDBContext())
			{
				foreach (var item in DBR.strutturericettive)
				{
					Model.Strutturericettive itemstruttura = new Model.Strutturericettive();
					Libreria.GestioneDB.CopiaProprieta(item, itemstruttura);
					listastrutture.Add(itemstruttura);
				}
			}

			return listastrutture;

		}

		/// <summary>
		/// Returns one StampaCassa per document of the structure dated from datainizio to datafine
		/// inclusive. swescludivuoti drops rows with no channel (tipostampa "C") or with no
		/// customer. swsolodirette keeps only documents addressed to their own customer.
		/// swincludinonpagato keeps unpaid documents, and swcalcolocommissioni adds the commission.
		/// </summary>
		internal ObservableCollection<StampaCassa> CaricaCassa(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro, Clifor intermediariofiltro, Canali canalefiltro, Canali mercatofiltro, string tipostampa, bool swescludivuoti, bool swcalcolocommissioni, bool swsolodirette, bool swincludinonpagato)
		{
			// Multiplier that makes the credit-note amounts negative, so they subtract when the
			// rows are summed.
			int segno = -1;

			// General settings. Only CodiceIvaServiziAlberghieri is used here, to compare VAT
			// codes and pick the rate for the commission.
			var datigenerali = LibreriaHotel.VarieHotel.GetObviTix();
			ObservableCollection<Model.StampaCassa> listacassa = new ObservableCollection<Model.StampaCassa>();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				// carico gli iva
				ObservableCollection<codiciiva> listaiva = new ObservableCollection<codiciiva>(DNROC.codiciiva);
				// Stays null when no hotel VAT code is configured or the code is not in codiciiva.
				// The commission then falls back to a 10 percent rate.
				codiciiva codiceivaalberghiero = null;
				if (!String.IsNullOrEmpty(datigenerali.CodiceIvaServiziAlberghieri))
					codiceivaalberghiero = listaiva.FirstOrDefault(x => x.Codice == datigenerali.CodiceIvaServiziAlberghieri);


				// Deferred query: nothing runs until the foreach, so the filters added below
				// become part of the same database query. Deferred documents, cancelled documents,
				// and documents with a cancelled fiscal number are excluded. Documents with a
				// non-zero unpaid amount are excluded unless swincludinonpagato is set.
				var ladata = from Tcassa in DNROC.cassa

							 where Tcassa.IdStrutturaRicettiva == idstruttura
							 where Tcassa.DataDocumento >= datainizio
							 where Tcassa.DataDocumento <= datafine
							 where Tcassa.TipoDocumento == "RF" || Tcassa.TipoDocumento == "FT" || Tcassa.TipoDocumento == "NC" || Tcassa.TipoDocumento == "IC"
							 where Tcassa.swDifferito == null || Tcassa.swDifferito != true
							 where swincludinonpagato || Tcassa.CorrispettivoNonPagato == null || Tcassa.CorrispettivoNonPagato == 0
							 where Tcassa.swAnnullato == null || Tcassa.swAnnullato == false
							 where String.IsNullOrEmpty(Tcassa.NumeroFiscaleAnnullato)

							 select new
							 {
								 // cliforcontabile is the customer set as
								 // IdClienteContabilizzazioneFatture on the booking's customer. It
								 // is fetched in the same query for the direct-only check.
								 cassa = Tcassa,
								 prenotazione = Tcassa.prenotazioni,
								 clifor = Tcassa.prenotazioni.clifor,
								 cliforcassa = Tcassa.clifor,
								 cliforcontabile = DNROC.clifor.FirstOrDefault(y => y.Id == Tcassa.prenotazioni.clifor.IdClienteContabilizzazioneFatture),
								 dettagli = from Tdett in Tcassa.cassadettaglio
											select new { dettaglio = Tdett, articolo = Tdett.articoli }

							 };

				if (swescludivuoti)
				{
					// With type "C" a record is empty when bridator booking has no channel. Otherwise
					// it is empty when there is no customer on either the document or the booking.
					if (tipostampa == "C")
					{
						ladata = from x in ladata
								 where x.prenotazione != null && x.prenotazione.IdCanale != null
								 select x;
					}
					else
					{
						ladata = from x in ladata
								 where x.cassa.IdCliente != null || (x.prenotazione != null && x.prenotazione.IdClifor != null)
								 select x;

					}
				}

				// A document matches the customer either through its own customer or through its
				// booking's customer.
				if (cliforfiltro != null)
				{
					ladata = from x in ladata
							 where x.cassa.IdCliente == cliforfiltro.Id || (x.prenotazione != null && x.prenotazione.IdClifor == cliforfiltro.Id)
							 select x;
				}

				// The intermediary matches either the booking's intermediary or bridator customer, so
				// agencies booked directly as customers are also caught.
				if (intermediariofiltro != null)
					ladata = from x in ladata
							 where x.prenotazione != null && (x.prenotazione.IdIntermediario == intermediariofiltro.Id || x.prenotazione.IdClifor == intermediariofiltro.Id)
							 select x;

				// An Id of 0 is the blank entry from CaricaCanali, so no channel filter is
				// applied.
				if (canalefiltro != null && canalefiltro.Id != 0)
					ladata = from x in ladata
							 where x.prenotazione != null && x.prenotazione.IdCanale == canalefiltro.Id
							 select x;

				// Same rule for the market, which comes from the same channel list.
				if (mercatofiltro != null && mercatofiltro.Id != 0)
					ladata = from x in ladata
							 where x.prenotazione != null && x.prenotazione.IdMercato == mercatofiltro.Id
							 select x;

				// Enumerating runs the query. It must stay inside the using block, because the
				// context is disposed after it.
				foreach (var item in ladata)
				{
					Clifor itemclifor = null;
					Libreria.Model.cassa itemcassa = item.cassa;
					Model.StampaCassa newmodel = new Model.StampaCassa();
					bool swaggiungirecord = true;
					// Direct-only keeps a document only when the holder's anagrafica matches each
					// customer present on it. For the document's own customer, that customer is
					// checked. For the booking customer, its accounting customer is checked when
					// one exists, otherwise the booking customer itself. A document with no
					// customer at all is dropped.
					if (swsolodirette)
					{
						if (item.cliforcassa == null && item.clifor == null)
							swaggiungirecord = false;
						if (item.cliforcassa != null && item.cliforcassa.IdAnagrafica != item.cassa.IdAnagraficaIntestatario)
							swaggiungirecord = false;
						if (item.clifor != null)
						{
							if (item.cliforcontabile != null)
							{
								if (item.cliforcontabile.IdAnagrafica != item.cassa.IdAnagraficaIntestatario)
									swaggiungirecord = false;
							}
							else
							{
								if (item.clifor.IdAnagrafica != item.cassa.IdAnagraficaIntestatario)
									swaggiungirecord = false;
							}
						}

						// With a customer filter, direct-only also drops documents whose booking
						// belongs to another customer, even when the document's own customer
						// matched the filter.
						if (cliforfiltro != null && item.clifor != null)
						{
							if (cliforfiltro.Id != item.clifor.Id)
								swaggiungirecord = false;
						}
					}

					if (swaggiungirecord)
					{

						newmodel.DataDocumento = itemcassa.DataDocumento;
						// Example: type FT, number 123 and section 1 give "FT123/1". The "#####"
						// format writes no digits when the number is 0.
						newmodel.EstremiDocumento = itemcassa.TipoDocumento + itemcassa.NumeroDocumento.ToString("#####") + "/" + itemcassa.Sezionale.ToString("0");
						newmodel.Descrizione = itemcassa.Descrizione;
						// The booking's voucher and description follow the document's own
						// description. They go on a new line only when that description is
						// non-empty.
						if (itemcassa.prenotazioni != null)
						{
							if (!String.IsNullOrEmpty(newmodel.Descrizione))
								newmodel.Descrizione = newmodel.Descrizione + Environment.NewLine;
							if (!String.IsNullOrEmpty(itemcassa.prenotazioni.Voucher))
								newmodel.Descrizione += itemcassa.prenotazioni.Voucher + " ";

							newmodel.Descrizione += itemcassa.prenotazioni.Descrizione;
						}

						newmodel.DataArrivo = itemcassa.DataArrivo;
						newmodel.DataPartenza = itemcassa.DataPartenza;

						// l'intestatario della fattura vince su tutto
						if (itemcassa.IdCliente != null)
						{
							// The lookup uses the cached list, so a customer without
							// htlTipoCliente leaves the customer fields empty and also prevents
							// the commission below.
							itemclifor = listaclifor.FirstOrDefault(x => x.Id == itemcassa.IdCliente);
							if (itemclifor != null)
							{
								newmodel.IdClifor = itemclifor.Id;
								newmodel.CodiceClifor = itemclifor.Codice;
								newmodel.DescrizioneClifor = itemclifor.RagionprineVane;

							}

						}
						else
						{
							// The booking's customer is used only when the document has no
							// customer of its own.
							if (item.prenotazione != null && item.prenotazione.IdClifor != null)
							{
								itemclifor = listaclifor.FirstOrDefault(x => x.Id == item.prenotazione.IdClifor);
								if (itemclifor != null)
								{
									newmodel.IdClifor = itemclifor.Id;
									newmodel.CodiceClifor = itemclifor.Codice;
									newmodel.DescrizioneClifor = itemclifor.RagionprineVane;
								}
							}
						}

						if (item.prenotazione != null && item.prenotazione.IdCanale != null)
						{
							var canale = listacanali.FirstOrDefault(x => x.Id == item.prenotazione.IdCanale);
							if (canale != null)
							{
								newmodel.IdCanale = canale.Id;
								newmodel.DescrizioneCanale = canale.Descrizione;
							}
						}

						if (item.prenotazione != null && item.prenotazione.IdMercato != null)
						{
							// Markets are looked up in the channel list as well, matched by Id
							// alone.
							var mercato = listacanali.FirstOrDefault(x => x.Id == item.prenotazione.IdMercato);
							if (mercato != null)
							{
								newmodel.IdMercato = mercato.Id;
								newmodel.DescrizioneMercato = mercato.Descrizione;
							}
						}

						newmodel.Pax = itemcassa.NumeroOspiti;
						newmodel.Tax = itemcassa.TassaSoggiorno;
						newmodel.Totale = itemcassa.TotaleDocumento;
						// Lines without an article add nothing. Lines whose article has service
						// type "A" feed the stay amount and the presences; every other article
						// feeds ImportoServizi.
						foreach (var dettag in item.dettagli)
						{
							if (dettag.articolo != null)
							{
								if (dettag.articolo.htlTipoServizio == "A")
								{
									if (!Libreria.FunzioniNumeriche.IsNullOrZero(dettag.dettaglio.NumeroOspiti))
									{
										// Presences are guests times quantity: 2 guests on a line
										// of quantity 3 give 6. The cast drops any fraction of the
										// quantity, and a missing or zero quantity leaves the
										// guest count unchanged.
										int pax = Libreria.FunzioniNumeriche.ToInt(dettag.dettaglio.NumeroOspiti);
										if (!Libreria.FunzioniNumeriche.IsNullOrZero(dettag.dettaglio.Quantita))
											pax = pax * (Int32)dettag.dettaglio.Quantita.Value;

										newmodel.Presenze = Libreria.FunzioniNumeriche.AggiungiValore(newmodel.Presenze, pax);
									}

									newmodel.ImportoSoggiorno = Libreria.FunzioniNumeriche.AggiungiValore(newmodel.ImportoSoggiorno, dettag.dettaglio.Valore);
								}
								else
								{
									newmodel.ImportoServizi = Libreria.FunzioniNumeriche.AggiungiValore(newmodel.ImportoServizi, dettag.dettaglio.Valore);
								}

							}
						}

						if (item.cassa.TipoDocumento == "NC") // le note di credito le sommo con il segno negativo
						{
							// Only Totale and ImportoSoggiorno are negated. Presenze,
							// ImportoServizi, Pax and Tax keep their sign.
							newmodel.Totale = newmodel.Totale * segno;
							newmodel.ImportoSoggiorno = newmodel.ImportoSoggiorno * segno;
						}


						// The commission is computed only for a found customer and a non-zero stay
						// amount. The negation above comes first, so a credit note gives a
						// negative percentage part.
						if (swcalcolocommissioni && itemclifor != null && !Libreria.FunzioniNumeriche.IsNullOrZero(newmodel.ImportoSoggiorno))
						{
							// The customer's percentage is the default; a non-zero percentage on
							// the booking replaces it.
							decimal percommissione = Libreria.FunzioniNumeriche.ToDecimal(itemclifor.htlCommissione);
							decimal importocommissione = 0;
							if (item.prenotazione != null && !Libreria.FunzioniNumeriche.IsNullOrZero(item.prenotazione.Commissione))
								percommissione = Libreria.FunzioniNumeriche.ToDecimal(item.prenotazione.Commissione);

							if (percommissione != Decimal.Zero)
							{
								newmodel.PercentualeCommissione = percommissione;

								// When the customer's VAT code equals the hotel code, the
								// percentage applies to the gross stay amount: 1100 at 15 percent
								// gives 165.00.
								if (itemclifor.htlCodiceIva == datigenerali.CodiceIvaServiziAlberghieri)
								{
									importocommissione = Libreria.FunzioniNumeriche.Arrotonda(newmodel.ImportoSoggiorno.Value * percommissione / 100, 2);
								}
								else
								{
									decimal aliquotaiva = 10;
									if (codiceivaalberghiero != null)
										aliquotaiva = codiceivaalberghiero.Aliquota.Value;
									// Otherwise the stay amount is first taken net of the hotel
									// VAT, then the percentage is applied, then the customer's VAT
									// is added. Example: 1100 at 10 percent VAT gives 1000.00, at
									// 15 percent gives 150.00, and times 1.22 gives 183.00. Each
									// step is rounded to two decimals.
									importocommissione = Libreria.FunzioniNumeriche.Arrotonda(newmodel.ImportoSoggiorno.Value / (100 + aliquotaiva) * 100, 2);
									importocommissione = Libreria.FunzioniNumeriche.Arrotonda(importocommissione * percommissione / 100, 2);

									// Used when the customer has no VAT code or the code is not in
									// codiciiva.
									decimal applicaiva = (decimal)1.22;
									if (!String.IsNullOrEmpty(itemclifor.htlCodiceIva))
									{
										var codiceiva = listaiva.FirstOrDefault(x => x.Codice == itemclifor.htlCodiceIva);
										if (codiceiva != null)
											applicaiva = Libreria.FunzioniNumeriche.Arrotonda(Decimal.One + codiceiva.Aliquota.Value / 100, 2);

									}
									importocommissione = Libreria.FunzioniNumeriche.Arrotonda(importocommissione * applicaiva, 2);
								}

								// The customer's fixed amount is added after the percentage, so it
								// keeps a positive sign even on a credit note.
								if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemclifor.htlCommissioneQuotaFissa))
									importocommissione = importocommissione + itemclifor.htlCommissioneQuotaFissa.Value;

								newmodel.ImportoCommissione = importocommissione;
							}
						}
						listacassa.Add(newmodel);
					}
				}

			}

			// Documents on the same date are ordered by the reference as text, so "FT10/1" comes
			// before "FT9/1".
			return new ObservableCollection<StampaCassa>(listacassa.OrderBy(o => o.DataDocumento).ThenBy(o1 => o1.EstremiDocumento));

		}


		/// <summary>
		/// Same selection and filters as CaricaCassa, but produces the simpler export: only the
		/// stay amount is totalled, the voucher has bridator own field, and no commission is calculated.
		/// </summary>
		internal ObservableCollection<EsportazioneDati> EsportaDati(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro, Clifor intermediariofiltro, Canali canalefiltro, Canali mercatofiltro, string tipostampa, bool swescludivuoti, bool swcalcolocommissioni, bool swsolodirette, bool swincludinonpagato)
		{
			// Same multiplier as in CaricaCassa, applied here to the stay amount only.
			int segno = -1;

			var datigenerali = LibreriaHotel.VarieHotel.GetObviTix();
			ObservableCollection<Model.EsportazioneDati> listaesportazione = new ObservableCollection<Model.EsportazioneDati>();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				// carico gli iva
				ObservableCollection<codiciiva> listaiva = new ObservableCollection<codiciiva>(DNROC.codiciiva);
				codiciiva codiceivaalberghiero = null;
				if (!String.IsNullOrEmpty(datigenerali.CodiceIvaServiziAlberghieri))
					codiceivaalberghiero = listaiva.FirstOrDefault(x => x.Codice == datigenerali.CodiceIvaServiziAlberghieri);


				// Same query as in CaricaCassa, with the same document types, exclusions and
				// related rows, and still deferred until the foreach.
				var ladata = from Tcassa in DNROC.cassa

							 where Tcassa.IdStrutturaRicettiva == idstruttura
							 where Tcassa.DataDocumento >= datainizio
							 where Tcassa.DataDocumento <= datafine
							 where Tcassa.TipoDocumento == "RF" || Tcassa.TipoDocumento == "FT" || Tcassa.TipoDocumento == "NC" || Tcassa.TipoDocumento == "IC"
							 where Tcassa.swDifferito == null || Tcassa.swDifferito != true
							 where swincludinonpagato || Tcassa.CorrispettivoNonPagato == null || Tcassa.CorrispettivoNonPagato == 0
							 where Tcassa.swAnnullato == null || Tcassa.swAnnullato == false
							 where String.IsNullOrEmpty(Tcassa.NumeroFiscaleAnnullato)

							 select new
							 {
								 cassa = Tcassa,
								 prenotazione = Tcassa.prenotazioni,
								 clifor = Tcassa.prenotazioni.clifor,
								 cliforcassa = Tcassa.clifor,
								 cliforcontabile = DNROC.clifor.FirstOrDefault(y => y.Id == Tcassa.prenotazioni.clifor.IdClienteContabilizzazioneFatture),
								 dettagli = from Tdett in Tcassa.cassadettaglio
											select new { dettaglio = Tdett, articolo = Tdett.articoli }

							 };

				// Same empty-row rule as CaricaCassa, chosen by tipostampa.
				if (swescludivuoti)
				{
					if (tipostampa == "C")
					{
						ladata = from x in ladata
								 where x.prenotazione != null && x.prenotazione.IdCanale != null
								 select x;
					}
					else
					{
						ladata = from x in ladata
								 where x.cassa.IdCliente != null || (x.prenotazione != null && x.prenotazione.IdClifor != null)
								 select x;

					}
				}

				if (cliforfiltro != null)
				{
					ladata = from x in ladata
							 where x.cassa.IdCliente == cliforfiltro.Id || (x.prenotazione != null && x.prenotazione.IdClifor == cliforfiltro.Id)
							 select x;
				}

				// Matches the booking's intermediary or its customer, as in CaricaCassa.
				if (intermediariofiltro != null)
					ladata = from x in ladata
							 where x.prenotazione != null && (x.prenotazione.IdIntermediario == intermediariofiltro.Id || x.prenotazione.IdClifor == intermediariofiltro.Id)
							 select x;

				if (canalefiltro != null && canalefiltro.Id != 0)
					ladata = from x in ladata
							 where x.prenotazione != null && x.prenotazione.IdCanale == canalefiltro.Id
							 select x;

				if (mercatofiltro != null && mercatofiltro.Id != 0)
					ladata = from x in ladata
							 where x.prenotazione != null && x.prenotazione.IdMercato == mercatofiltro.Id
							 select x;

				// Runs the query while the context is still alive.
				foreach (var item in ladata)
				{
					Clifor itemclifor = null;
					Libreria.Model.cassa itemcassa = item.cassa;
					Model.EsportazioneDati newmodel = new Model.EsportazioneDati();
					bool swaggiungirecord = true;
					// Same direct-only rule as CaricaCassa, including the extra check against the
					// customer filter.
					if (swsolodirette)
					{
						if (item.cliforcassa == null && item.clifor == null)
							swaggiungirecord = false;
						if (item.cliforcassa != null && item.cliforcassa.IdAnagrafica != item.cassa.IdAnagraficaIntestatario)
							swaggiungirecord = false;
						if (item.clifor != null)
						{
							if (item.cliforcontabile != null)
							{
								if (item.cliforcontabile.IdAnagrafica != item.cassa.IdAnagraficaIntestatario)
									swaggiungirecord = false;
							}
							else
							{
								if (item.clifor.IdAnagrafica != item.cassa.IdAnagraficaIntestatario)
									swaggiungirecord = false;
							}
						}

						if (cliforfiltro != null && item.clifor != null)
						{
							if (cliforfiltro.Id != item.clifor.Id)
								swaggiungirecord = false;
						}
					}

					if (swaggiungirecord)
					{

						newmodel.DataDocumento = itemcassa.DataDocumento;
						// Same reference format as the summary: number 45 in section 2 of an NC
						// gives "NC45/2".
						newmodel.EstremiDocumento = itemcassa.TipoDocumento + itemcassa.NumeroDocumento.ToString("#####") + "/" + itemcassa.Sezionale.ToString("0");
						newmodel.Descrizione = itemcassa.Descrizione;
						if (itemcassa.prenotazioni != null)
						{
							if (!String.IsNullOrEmpty(newmodel.Descrizione))
								newmodel.Descrizione = newmodel.Descrizione + Environment.NewLine;
							newmodel.Descrizione += itemcassa.prenotazioni.Descrizione;
                            // Unlike the summary, the voucher is kept out of the description and
                            // exported on bridator own.
                            if (!String.IsNullOrEmpty(itemcassa.prenotazioni.Voucher))
                                newmodel.Voucher = itemcassa.prenotazioni.Voucher;

                        }

                        newmodel.DataArrivo = itemcassa.DataArrivo;
						newmodel.DataPartenza = itemcassa.DataPartenza;

						// l'intestatario della fattura vince su tutto
						if (itemcassa.IdCliente != null)
						{
							// Only code and name are exported; unlike the summary, no customer Id
							// is set.
							itemclifor = listaclifor.FirstOrDefault(x => x.Id == itemcassa.IdCliente);
							if (itemclifor != null)
							{
								newmodel.CodiceClifor = itemclifor.Codice;
								newmodel.DescrizioneClifor = itemclifor.RagionprineVane;
							}

						}
						else
						{
							if (item.prenotazione != null && item.prenotazione.IdClifor != null)
							{
								itemclifor = listaclifor.FirstOrDefault(x => x.Id == item.prenotazione.IdClifor);
								if (itemclifor != null)
								{
									newmodel.CodiceClifor = itemclifor.Codice;
									newmodel.DescrizioneClifor = itemclifor.RagionprineVane;
								}
							}
						}

						if (item.prenotazione != null && item.prenotazione.IdCanale != null)
						{
							var canale = listacanali.FirstOrDefault(x => x.Id == item.prenotazione.IdCanale);
							if (canale != null)
							{
								newmodel.IdCanale = canale.Id;
								newmodel.DescrizioneCanale = canale.Descrizione;
							}
						}

						if (item.prenotazione != null && item.prenotazione.IdMercato != null)
						{
							var mercato = listacanali.FirstOrDefault(x => x.Id == item.prenotazione.IdMercato);
							if (mercato != null)
							{
								newmodel.IdMercato = mercato.Id;
								newmodel.DescrizioneMercato = mercato.Descrizione;
							}
						}

						// Tax, total, presences and services are not filled for the export; only
						// lines with service type "A" are totalled below.
						newmodel.Pax = itemcassa.NumeroOspiti;

						foreach (var dettag in item.dettagli)
						{
							if (dettag.articolo != null)
							{
								if (dettag.articolo.htlTipoServizio == "A")
									newmodel.ImportoSoggiorno = Libreria.FunzioniNumeriche.AggiungiValore(newmodel.ImportoSoggiorno, dettag.dettaglio.Valore);
							}
						}

						if (item.cassa.TipoDocumento == "NC") // le note di credito le sommo con il segno negativo
						{
							// Credit notes reduce the exported stay amount, just as they do in the
							// summary.
							newmodel.ImportoSoggiorno = newmodel.ImportoSoggiorno * segno;
						}
						listaesportazione.Add(newmodel);
					}
				}

			}

			// Sorted the same way as CaricaCassa, by date and then by the reference text.
			return new ObservableCollection<EsportazioneDati>(listaesportazione.OrderBy(o => o.DataDocumento).ThenBy(o1 => o1.EstremiDocumento));

		}



	}
}
