/*
 * Builds a per-channel, per-room-type occupancy report that compares average daily accommodation
 * revenue in a date range with the same range one year earlier. Bookings in each range are loaded
 * and narrowed to single-room stays. Each one is then re-priced through a PrenotazioniVVM, and its
 * accommodation charges are grouped by date, channel, room type, occupancy and board arrangement.
 * The first pass writes averages into the "AC" properties of StampaOccupazione rows and the second
 * into the "AP" properties. The two passes share the same row list, so one row holds both periods.
 */
using Libreria.Model;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;

namespace AnticipoPrenotazioni.DataAccess;

public partial class AnticipoPrenotazioniProvider
{
	/// <summary>
	/// Returns one StampaOccupazione per channel and room-type pair found; a null canaleFiltro
	/// includes every channel, otherwise only bookings whose IdCanale equals its Id.
	/// </summary>
	internal ObservableCollection<Model.StampaOccupazione> CaricaDatiOccupazione(int idstruttura, DateTime datainizio, DateTime datafine, bool swscorporocommissioni, Model.Canali canaleFiltro)
	{
		// Accommodation service articles (htlTipoServizio "A"), read once into memory so each
		// charge can look up its meal-inclusion flags after this context is disposed.
		ObservableCollection<articoli> lServizi;
		using (Libreria.DataContext.LibreriaDBContext db = new())
		{
			lServizi = new ObservableCollection<articoli>(db.articoli.Where(x => x.htlTipoServizio == "A"));
		}

		PrenotazioniProvider provider = new();
		// The view model is reused for every booking; ItemCorrente and ListaComponentiCalcolo are
		// reassigned per booking below.
		PrenotazioniVVM VmP = new(provider);
		ObservableCollection<Model.StampaOccupazione> StampaOccupazioni = [];
		ObservableCollection<Model.DatiOccupazione> ListaOccupazione = [];
		using (Libreria.DataContext.LibreriaDBContext db = new())
		{
			// A booking overlaps the range when it starts on or before datafine and ends on or
			// after datainizio; bookings whose Stato is any of the four listed codes are excluded.
			var q = db.prenotazioni
				.Where(Tpren => Tpren.IdStrutturaRicettiva == idstruttura
								&& Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio
								&& Tpren.Stato != "CC" && Tpren.Stato != "LA" && Tpren.Stato != "CA" && Tpren.Stato != "EA"
								&& (canaleFiltro == null || Tpren.IdCanale == canaleFiltro.Id))
				.Select(item => new { prenotazione = item });

			foreach (var item in q)
			{
				Prenotazioni.Model.Prenotazioni? pren = provider.GetPrenotazioneById(item.prenotazione.Id);
				// Only bookings with exactly one room, one detail line and a positive duration are
				// aggregated; all others are skipped.
				if (pren != null && pren.TotaleCamere == 1 && pren.ListaDettaglio.Count() == 1 && pren.Durata > 0)
				{
					VmP.ItemCorrente = pren;
					int occupazione = 0;
					int idcanale = 0;
					int idtipologia = 0;
					int tipoarrangiamento = 0;
					if (pren.IdCanale.HasValue) idcanale = pren.IdCanale.Value;
					ObservableCollection<Model.DatiOccupazione> lstOccupazioni = [];
					// Cleared per booking so the charges read in the loop below don't include
					// components left from the previous booking.
					VmP.ListaComponentiCalcolo = [];
					foreach (Prenotazionidettaglio itemd in pren.ListaDettaglio)
					{
						// The departure day is not an occupied night, so occupation ends the day
						// before: arrival 10th, departure 13th gives nights 10th to 12th.
						DateTime fineoccupazione = itemd.DataPartenza.AddDays(-1);
						DateTime inizioOccupazione = itemd.DataArrivo;
						int noccupazione = fineoccupazione.Subtract(inizioOccupazione).Days + 1;
						// Rooms count when they have no start date or start on the arrival day; if
						// several match, the last one sets occupazione and idtipologia.
						foreach (Prenotazionirisorse itemc in itemd.ListaCamere.Where(x => !x.DataInizio.HasValue || x.DataInizio == itemd.DataArrivo))
						{
							VmP.EffettuaEntrataOspiti(itemd, itemc.NumeroOspiti, inizioOccupazione, fineoccupazione, true);
							occupazione = itemc.NumeroOspiti;
							idtipologia = itemc.IdTipologieRisorse;
						}

						// Room-type lines split their guests evenly by integer division (5 guests,
						// Quantita 2 gives 2 per unit) and only fill occupazione or idtipologia
						// when the rooms loop left them at 0.
						foreach (Prenotazionitipologie itemt in itemd.ListaTipologie)
						{
							if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemt.NumeroOspiti))
							{
								for (int i = 0; i < itemt.Quantita; i++)
								{
									int numeroospiti = itemt.NumeroOspiti.Value / itemt.Quantita;
									VmP.EffettuaEntrataOspiti(itemd, numeroospiti, datainizio, fineoccupazione, true);
									if (occupazione == 0) occupazione = numeroospiti;
									if (idtipologia == 0) idtipologia = itemt.IdTipologieRisorse;
								}
							}
						}
					}
					// Occupancy is clamped to 1–4 so it maps onto an existing report column: 6
					// guests become 4, and 0 guests default to 2.
					if (occupazione > 4) occupazione = 4;
					if (occupazione == 0) occupazione = 2;
					if (tipoarrangiamento == 0) tipoarrangiamento = 2;
					foreach (Prenotazioni.Model.Prenotazionicomponenti cmp in VmP.ListaComponentiCalcolo)
					{
						foreach (Prenotazioni.Model.Addebiti addebito in cmp.ListaAddebiti)
						{
							if (addebito.Servizio.htlTipoServizio == "A")
							{
								// Net charge times quantity, unless quantity is 0: Valore 120,
								// Sconto 20, Quantita 2 gives 200, while Quantita 0 leaves 100.
								decimal valore = addebito.Valore - addebito.Sconto;
								if (addebito.Quantita != 0) valore *= addebito.Quantita;
								// Reset per charge, so the default of 2 set above never survives
								// here; flag combinations not matched below leave it at 0.
								tipoarrangiamento = 0;
								articoli? Tserv = lServizi.FirstOrDefault(x => x.Id == addebito.IdServizi);
								// Mapping from meal flags: none gives 1, breakfast only 2,
								// breakfast and dinner 3, breakfast, lunch and dinner 4.
								if (Tserv.htlswIncidenzaSalaBreakfast != true && Tserv.htlswIncidenzaSalaLunch != true && Tserv.htlswIncidenzaSalaDinner != true) tipoarrangiamento = 1;
								if (Tserv.htlswIncidenzaSalaBreakfast == true && Tserv.htlswIncidenzaSalaLunch != true && Tserv.htlswIncidenzaSalaDinner != true) tipoarrangiamento = 2;
								if (Tserv.htlswIncidenzaSalaBreakfast == true && Tserv.htlswIncidenzaSalaLunch != true && Tserv.htlswIncidenzaSalaDinner == true) tipoarrangiamento = 3;
								if (Tserv.htlswIncidenzaSalaBreakfast == true && Tserv.htlswIncidenzaSalaLunch == true && Tserv.htlswIncidenzaSalaDinner == true) tipoarrangiamento = 4;

								if (addebito.DataAddebito >= datainizio && addebito.DataAddebito <= datafine)
								{
									// a checks whether this booking already counted this date; b
									// is the shared bucket keyed by channel, date, room type,
									// occupancy and arrangement across all bookings.
									var a = lstOccupazioni.FirstOrDefault(x => x.Data == addebito.DataAddebito);
									var b = ListaOccupazione.FirstOrDefault(x => x.IdCanale == idcanale && x.Data == addebito.DataAddebito && x.IdTipologia == idtipologia && x.TipoOccupazione == occupazione && x.TipoArrangiamento == tipoarrangiamento);
									if (b == null)
									{
										b = new Model.DatiOccupazione() { IdCanale = idcanale };
										b.Data = addebito.DataAddebito.Value;
										b.IdTipologia = idtipologia;
										b.TipoOccupazione = occupazione;
										b.TipoArrangiamento = tipoarrangiamento;
										ListaOccupazione.Add(b);
									}
									if (a == null)
									{
										a = new Model.DatiOccupazione();
										a.Data = addebito.DataAddebito.Value;
										// The stored entry carries the charge date, so later
										// charges of this booking on the same date find it and
										// don't add another room night, but their value is still
										// summed.
										lstOccupazioni.Add(b);
										b.RoomNights += 1;
									}
									b.Valore += valore;
								}
							}
						}
					}
				}
			}

			// Buckets with no room nights are skipped, which also keeps the division below from
			// dividing by zero.
			foreach (Model.DatiOccupazione item in ListaOccupazione)
			{
				if (item.RoomNights != 0)
				{
					// Average per room night rounded to 2 decimals: Valore 300 over 3 nights gives
					// 100.00.
					decimal valore = Libreria.FunzioniNumeriche.Arrotonda((item.Valore / item.RoomNights), 2);
					// Rows are keyed only by channel and room type, so buckets for several dates
					// with the same arrangement and occupancy write the same property in turn and
					// the last one stays.
					Model.StampaOccupazione? So = StampaOccupazioni.FirstOrDefault(x => x.IdCanale == item.IdCanale && x.IdTipologia == item.IdTipologia);
					if (So == null)
					{
						So = new Model.StampaOccupazione() { IdCanale = item.IdCanale, IdTipologia = item.IdTipologia };
						StampaOccupazioni.Add(So);
					}
					// The property name is built from arrangement and occupancy, e.g. arrangement
					// 3 with occupancy 2 gives Valore32AC; a name with no matching property makes
					// GetProperty return null and the SetValue call fail.
					So.GetType().GetProperty("Valore" + item.TipoArrangiamento.ToString("0") + item.TipoOccupazione.ToString("0") + "AC").SetValue(So, valore, null);
				}
			}

			// Only the buckets are reset; StampaOccupazioni is kept so the prior-year pass fills
			// the same rows.
			ListaOccupazione = [];
			// Shifting both parameters moves the range back one year; the queries and date checks
			// below use the shifted values.
			datainizio = datainizio.AddYears(-1);
			datafine = datafine.AddYears(-1);
			var q2 = db.prenotazioni
				.Where(Tpren => Tpren.IdStrutturaRicettiva == idstruttura
								&& Tpren.DataInizio <= datafine
								&& Tpren.DataFine >= datainizio
								&& Tpren.Stato != "CC" && Tpren.Stato != "LA" && Tpren.Stato != "CA" && Tpren.Stato != "EA"
								&& (canaleFiltro == null || Tpren.IdCanale == canaleFiltro.Id))
				.Select(item => new { prenotazione = item });

			foreach (var item in q2)
			{
				// Same per-booking aggregation as the first pass, now over bookings overlapping
				// the prior-year range.
				Prenotazioni.Model.Prenotazioni pren = provider.GetPrenotazioneById(item.prenotazione.Id);
				if (pren != null && pren.TotaleCamere == 1 && pren.ListaDettaglio.Count() == 1 && pren.Durata > 0)
				{
					VmP.ItemCorrente = pren;
					int occupazione = 0;
					int idcanale = 0;
					int idtipologia = 0;
					int tipoarrangiamento = 0;
					if (pren.IdCanale.HasValue) idcanale = pren.IdCanale.Value;
					ObservableCollection<Model.DatiOccupazione> lstOccupazioni = [];
					VmP.ListaComponentiCalcolo = [];
					foreach (Prenotazionidettaglio itemd in pren.ListaDettaglio)
					{
						DateTime fineoccupazione = itemd.DataPartenza.AddDays(-1);
						DateTime inizioOccupazione = itemd.DataArrivo;
						int noccupazione = fineoccupazione.Subtract(inizioOccupazione).Days + 1;
						foreach (Prenotazionirisorse itemc in itemd.ListaCamere.Where(x => !x.DataInizio.HasValue || x.DataInizio == itemd.DataArrivo))
						{
							VmP.EffettuaEntrataOspiti(itemd, itemc.NumeroOspiti, inizioOccupazione, fineoccupazione, true);
							occupazione = itemc.NumeroOspiti;
							idtipologia = itemc.IdTipologieRisorse;
						}

						foreach (Prenotazionitipologie itemt in itemd.ListaTipologie)
						{
							if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemt.NumeroOspiti))
							{
								for (int i = 0; i < itemt.Quantita; i++)
								{
									int numeroospiti = itemt.NumeroOspiti.Value / itemt.Quantita;
									VmP.EffettuaEntrataOspiti(itemd, numeroospiti, datainizio, fineoccupazione, true);
									if (occupazione == 0) occupazione = numeroospiti;
									if (idtipologia == 0) idtipologia = itemt.IdTipologieRisorse;
								}
							}
						}
					}
					if (occupazione > 4) occupazione = 4;
					if (occupazione == 0) occupazione = 2;
					if (tipoarrangiamento == 0) tipoarrangiamento = 2;
					foreach (Prenotazioni.Model.Prenotazionicomponenti cmp in VmP.ListaComponentiCalcolo)
					{
						foreach (Prenotazioni.Model.Addebiti addebito in cmp.ListaAddebiti)
						{
							if (addebito.Servizio.htlTipoServizio == "A")
							{
								decimal valore = addebito.Valore - addebito.Sconto;
								if (addebito.Quantita != 0) valore *= addebito.Quantita;
								tipoarrangiamento = 0;
								articoli? Tserv = lServizi.FirstOrDefault(x => x.Id == addebito.IdServizi);
								if (Tserv.htlswIncidenzaSalaBreakfast != true && Tserv.htlswIncidenzaSalaLunch != true && Tserv.htlswIncidenzaSalaDinner != true) tipoarrangiamento = 1;
								if (Tserv.htlswIncidenzaSalaBreakfast == true && Tserv.htlswIncidenzaSalaLunch != true && Tserv.htlswIncidenzaSalaDinner != true) tipoarrangiamento = 2;
								if (Tserv.htlswIncidenzaSalaBreakfast == true && Tserv.htlswIncidenzaSalaLunch != true && Tserv.htlswIncidenzaSalaDinner == true) tipoarrangiamento = 3;
								if (Tserv.htlswIncidenzaSalaBreakfast == true && Tserv.htlswIncidenzaSalaLunch == true && Tserv.htlswIncidenzaSalaDinner == true) tipoarrangiamento = 4;

								// Charges are kept only if dated inside the shifted range, so
								// values from the current period don't enter the prior-year
								// buckets.
								if (addebito.DataAddebito >= datainizio && addebito.DataAddebito <= datafine)
								{
									var a = lstOccupazioni.FirstOrDefault(x => x.Data == addebito.DataAddebito);
									var b = ListaOccupazione.FirstOrDefault(x => x.IdCanale == idcanale && x.Data == addebito.DataAddebito && x.IdTipologia == idtipologia && x.TipoOccupazione == occupazione && x.TipoArrangiamento == tipoarrangiamento);
									if (b == null)
									{
										b = new Model.DatiOccupazione() { IdCanale = idcanale };
										b.Data = addebito.DataAddebito.Value;
										b.IdTipologia = idtipologia;
										b.TipoOccupazione = occupazione;
										b.TipoArrangiamento = tipoarrangiamento;
										ListaOccupazione.Add(b);
									}
									if (a == null)
									{
										a = new Model.DatiOccupazione();
										a.Data = addebito.DataAddebito.Value;
										lstOccupazioni.Add(b);
										b.RoomNights += 1;
									}
									b.Valore += valore;
								}
							}
						}
					}
				}
			}

			foreach (Model.DatiOccupazione item in ListaOccupazione)
			{
				if (item.RoomNights != 0)
				{
					decimal valore = Libreria.FunzioniNumeriche.Arrotonda((item.Valore / item.RoomNights), 2);
					Model.StampaOccupazione So = StampaOccupazioni.FirstOrDefault(x => x.IdCanale == item.IdCanale && x.IdTipologia == item.IdTipologia);
					if (So == null)
					{
						So = new Model.StampaOccupazione() { IdCanale = item.IdCanale, IdTipologia = item.IdTipologia };
						StampaOccupazioni.Add(So);
					}
					// Same naming scheme with the "AP" suffix, e.g. Valore32AP, so each row holds
					// both periods side by side.
					So.GetType().GetProperty("Valore" + item.TipoArrangiamento.ToString("0") + item.TipoOccupazione.ToString("0") + "AP").SetValue(So, valore, null);
				}
			}
		}

		// Rows come back in a new collection sorted by channel, then room type.
		return new ObservableCollection<Model.StampaOccupazione>(StampaOccupazioni.OrderBy(o => o.IdCanale).ThenBy(o => o.IdTipologia));
	}
}
