using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using LibreriaHotel.Model;
using StatisticheOccupazione.Model;

namespace StatisticheOccupazione.DataAccess
{
	/// <summary>
	/// Daily occupancy of a year, written from the view model's calls. Rooms are the resources of
	/// the accommodation department (TipoProduzione 1), beds their type's NumeroLetti. A room or a
	/// guest is counted from its first night to the night before it leaves. Bookings in state CA and
	/// EA never count; CC (closed rooms) only where asked; OP (options) unless excluded. An
	/// idstruttura of 0 means all properties, whose closures are then not applied.
	/// </summary>
	public class StatisticheOccupazioneProvider
	{
		internal ObservableCollection<Strutturericettive> CaricaStrutture()
		{
			var lista = new ObservableCollection<Strutturericettive>();
			using (var context = new LibreriaDBContext())
				foreach (var item in context.strutturericettive)
				{
					var record = new Strutturericettive();
					GestioneDB.CopiaProprieta(item, record);
					lista.Add(record);
				}
			return lista;
		}

		internal ObservableCollection<Model.Tipologierisorse> CaricaTipologie()
		{
			using (var context = new LibreriaDBContext())
				return new ObservableCollection<Model.Tipologierisorse>(context.tipologierisorse.OrderBy(x => x.Ordine).ThenBy(x => x.Codice)
					.Select(x => new Model.Tipologierisorse { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione }).ToList());
		}

		internal bool GiornoChiuso(int idstruttura, DateTime giorno)
		{
			using (var context = new LibreriaDBContext())
				return idstruttura != 0 && context.strutturericettivechiusure.Any(x => x.IdStrutturaRicettiva == idstruttura && x.DataInizio <= giorno && x.DataFine >= giorno);
		}

		/// <summary>Guests present each night of the year.</summary>
		internal ObservableCollection<DatiGiornalieri> CaricaDatiPresenze(int idstruttura, int anno, bool swconchiuse)
		{
			var lista = Giorni(anno);
			using (var context = new LibreriaDBContext())
			{
				var ospiti = context.prenotazionicomponenti.Where(x => x.prenotazionidettaglio.DataArrivo <= lista.Last().Giorno && x.prenotazionidettaglio.DataPartenza > lista[0].Giorno
						&& (idstruttura == 0 || x.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura) && x.swPresente != null
						&& x.prenotazionidettaglio.prenotazioni.Stato != "CA" && x.prenotazionidettaglio.prenotazioni.Stato != "EA" && (swconchiuse || x.prenotazionidettaglio.prenotazioni.Stato != "CC"))
					.Select(x => new { x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza }).ToList();
				foreach (var item in lista) item.Valore = ospiti.Count(x => x.DataArrivo <= item.Giorno && x.DataPartenza > item.Giorno);
			}
			return lista;
		}

		/// <summary>Beds of the rooms in use each day; 0 on closed days where they are excluded.</summary>
		internal void CaricaPostiLetto(ref ObservableCollection<DatiGiornalieri> lista, int idstruttura, int anno, bool swesclusionechiuse)
		{
			Capacita(lista, idstruttura, null, swesclusionechiuse, true);
		}

		/// <summary>Rooms in use each day; 0 on closed days where they are excluded.</summary>
		internal void CaricaCamere(ref ObservableCollection<DatiGiornalieri> lista, int idstruttura, int anno, string codicetipologia, bool swesclusionechiuse)
		{
			Capacita(lista, idstruttura, codicetipologia, swesclusionechiuse, false);
		}

		/// <summary>Rooms held each night of the year, of one type where a code is given.</summary>
		internal ObservableCollection<DatiGiornalieri> CaricaDatiCamere(int idstruttura, int anno, string codicetipologia, bool swconchiuse, bool swesclusioneopzioni, bool swincludioverbooking, bool swescludinonassegnate)
		{
			var lista = Giorni(anno);
			ContaCamere(lista, idstruttura, codicetipologia, s => s != "CA" && s != "EA" && (swconchiuse || s != "CC") && (!swesclusioneopzioni || s != "OP"), swincludioverbooking, swescludinonassegnate);
			return lista;
		}

		/// <summary>Adds the closed rooms (bookings in state CC) of each night to Valore.</summary>
		internal void AggiungiChiuse(int idstruttura, int anno, ObservableCollection<DatiGiornalieri> lista)
		{
			ContaCamere(lista, idstruttura, null, s => s == "CC", false, false);
		}

		/// <summary>Rooms held and rooms in use of each type, month by month.</summary>
		internal ObservableCollection<StampaTipologie> CaricaDatiTipologie(int idstruttura, int anno, bool swesclusionechiuse, bool swesclusioneopzioni, bool swincludioverbooking, bool swescludinonassegnate)
		{
			var risultato = new ObservableCollection<StampaTipologie>();
			foreach (var tipologia in CaricaTipologie())
			{
				var lista = CaricaDatiCamere(idstruttura, anno, tipologia.Codice, false, swesclusioneopzioni, swincludioverbooking, swescludinonassegnate);
				Capacita(lista, idstruttura, tipologia.Codice, swesclusionechiuse, false);
				foreach (var mese in lista.GroupBy(x => x.Giorno.Month))
				{
					var riga = new StampaTipologie { Tipologia = tipologia.Descrizione, Mese = mese.Key, Valore = mese.Sum(x => x.Valore), Posti = mese.Sum(x => x.Posti) };
					if (riga.Posti != 0) riga.Percentuale = Math.Round((decimal)riga.Valore * 100 / riga.Posti, 2);
					risultato.Add(riga);
				}
			}
			return risultato;
		}

		static ObservableCollection<DatiGiornalieri> Giorni(int anno)
		{
			var lista = new ObservableCollection<DatiGiornalieri>();
			for (var giorno = new DateTime(anno, 1, 1); giorno.Year == anno; giorno = giorno.AddDays(1)) lista.Add(new DatiGiornalieri { Giorno = giorno });
			return lista;
		}

		static int RepartoSoggiorno(LibreriaDBContext context)
		{
			return context.reparti.First(x => x.TipoProduzione == 1).Id;
		}

		void Capacita(ObservableCollection<DatiGiornalieri> lista, int idstruttura, string codicetipologia, bool swesclusionechiuse, bool swletti)
		{
			if (lista.Count == 0) return;
			using (var context = new LibreriaDBContext())
			{
				int idsoggiorno = RepartoSoggiorno(context);
				var camere = context.risorse.Where(x => x.IdReparto == idsoggiorno && (idstruttura == 0 || x.IdStrutturaRicettiva == idstruttura) && x.tipologierisorse.swOverbooking != true
						&& (codicetipologia == null || codicetipologia == "" || x.tipologierisorse.Codice == codicetipologia))
					.Select(x => new { x.DataInizio, x.DataFine, Letti = (int?)x.tipologierisorse.NumeroLetti ?? 0 }).ToList();
				var chiusure = context.strutturericettivechiusure.Where(x => x.IdStrutturaRicettiva == idstruttura).ToList();
				foreach (var item in lista)
				{
					if (swesclusionechiuse && idstruttura != 0 && chiusure.Any(x => x.DataInizio <= item.Giorno && x.DataFine >= item.Giorno)) { item.Posti = 0; continue; }
					item.Posti = camere.Where(x => (x.DataInizio == null || x.DataInizio <= item.Giorno) && (x.DataFine == null || x.DataFine >= item.Giorno)).Sum(x => swletti ? x.Letti : 1);
				}
			}
		}

		/// <summary>
		/// Adds to each day's Valore the rooms held that night by the bookings whose state passes:
		/// the rooms assigned, and, unless excluded, those booked by type and not yet assigned.
		/// </summary>
		void ContaCamere(ObservableCollection<DatiGiornalieri> lista, int idstruttura, string codicetipologia, Func<string, bool> stato, bool swincludioverbooking, bool swescludinonassegnate)
		{
			if (lista.Count == 0) return;
			var inizio = lista.Min(x => x.Giorno);
			var fine = lista.Max(x => x.Giorno);
			bool tutte = String.IsNullOrEmpty(codicetipologia);
			using (var context = new LibreriaDBContext())
			{
				int idsoggiorno = RepartoSoggiorno(context);
				var dettagli = context.prenotazionidettaglio.Where(x => x.DataArrivo <= fine && x.DataPartenza > inizio && (idstruttura == 0 || x.prenotazioni.IdStrutturaRicettiva == idstruttura))
					.Select(x => new
					{
						x.DataArrivo, x.DataPartenza, x.prenotazioni.Stato,
						Risorse = x.prenotazionirisorse.Where(r => r.risorse.IdReparto == idsoggiorno && (swincludioverbooking || r.risorse.tipologierisorse.swOverbooking != true))
							.Select(r => new { r.DataInizio, r.DataFine, r.risorse.tipologierisorse.Codice }).ToList(),
						Quantita = x.prenotazionitipologie.Where(p => tutte || context.tipologierisorse.Any(t => t.Id == p.IdTipologieRisorse && t.Codice == codicetipologia)).Sum(p => (int?)p.Quantita) ?? 0
					}).ToList();
				foreach (var dettaglio in dettagli.Where(x => stato(x.Stato)))
				{
					var risorse = dettaglio.Risorse.Where(r => tutte || r.Codice == codicetipologia).ToList();
					int nonassegnate = swescludinonassegnate ? 0 : Math.Max(0, dettaglio.Quantita - risorse.Count);
					foreach (var item in lista)
					{
						item.Valore += risorse.Count(r => (r.DataInizio ?? dettaglio.DataArrivo) <= item.Giorno && (r.DataFine ?? dettaglio.DataPartenza) > item.Giorno);
						if (dettaglio.DataArrivo <= item.Giorno && dettaglio.DataPartenza > item.Giorno) item.Valore += nonassegnate;
					}
				}
			}
		}
	}
}
