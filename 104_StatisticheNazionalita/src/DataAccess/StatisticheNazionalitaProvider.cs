/*
 * Loads lookup lists from LibreriaDBContext into ObservableCollections of
 * StatisticheNazionalita.Model types, filling each model object from its entity through
 * Libreria.GestioneDB.CopiaProprieta. The constructor opens one context and caches reparti,
 * articoli, canali and clifor up front. CaricaServizi, CaricaReparti and CaricaCanali hand out
 * those cached collections. CaricaStrutture, CaricaTipiIncassi and GetClifor query a fresh context
 * on every call and build new collections.
 */
using GestioneAnagrafica.Model;

using Libreria;
using Libreria.Model;

using Libreria.DataContext;

using System.Windows;

using System.Collections.ObjectModel;

using System.Data;
using Microsoft.VisualBasic;
using System.Linq;
using StatisticheNazionalita.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;

namespace StatisticheNazionalita.DataAccess
{
	public partial class StatisticheNazionalitaProvider
	{
		ObservableCollection<StatisticheNazionalita.Model.Reparti> listareparti;
		ObservableCollection<StatisticheNazionalita.Model.Servizi> listaservizi;
		ObservableCollection<StatisticheNazionalita.Model.Canali> listacanali;
		ObservableCollection<StatisticheNazionalita.Model.Clifor> listaclifor;

		public StatisticheNazionalitaProvider()
		{
			listareparti = new ObservableCollection<StatisticheNazionalita.Model.Reparti>();
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				foreach (var item in db.reparti)
				{
					StatisticheNazionalita.Model.Reparti reparto = new Reparti();
					Libreria.GestioneDB.CopiaProprieta(item, reparto);

					listareparti.Add(reparto);
				}

				// Sorting happens after loading because db.reparti is enumerated in database
				// order; the field is replaced by a new collection ordered by Descrizione.
				listareparti = new ObservableCollection<StatisticheNazionalita.Model.Reparti>(listareparti.OrderBy(o => o.Descrizione));

				listaservizi = new ObservableCollection<StatisticheNazionalita.Model.Servizi>();
				foreach (var itemS in db.articoli)
				{
					StatisticheNazionalita.Model.Servizi articoli = new Servizi();
					Libreria.GestioneDB.CopiaProprieta(itemS, articoli);
					listaservizi.Add(articoli);
				}

				listacanali = new ObservableCollection<StatisticheNazionalita.Model.Canali>();
				// Canali whose Tipo is "R" are filtered out in the query, so they never reach the
				// cached list.
				foreach (Libreria.Model.canali item4 in db.canali.Where(x => x.Tipo != "R"))
				{
					StatisticheNazionalita.Model.Canali canale = new Canali();
					Libreria.GestioneDB.CopiaProprieta(item4, canale);
					listacanali.Add(canale);
				}

				listaclifor = new ObservableCollection<StatisticheNazionalita.Model.Clifor>();
				foreach (Libreria.Model.clifor item5 in db.clifor.Include("anagrafica"))
				{
					StatisticheNazionalita.Model.Clifor clifor = new Clifor();
					Libreria.GestioneDB.CopiaProprieta(item5, clifor);
					// RagionprineVane is set by hand because it comes from the related anagrafica
					// entity, not from clifor itself.
					clifor.RagionprineVane = item5.anagrafica.RagionprineVane;
					listaclifor.Add(clifor);
				}
			}
		}

		/// <summary>
		/// Returns the instance built in the constructor, so every caller shares one collection and
		/// sees changes any other caller makes to it.
		/// </summary>
		internal ObservableCollection<StatisticheNazionalita.Model.Servizi> CaricaServizi()
		{
			return listaservizi;
		}

		internal ObservableCollection<StatisticheNazionalita.Model.Reparti> CaricaReparti()
		{
			return listareparti;
		}

		internal ObservableCollection<StatisticheNazionalita.Model.Canali> CaricaCanali()
		{
			return listacanali;
		}

		internal ObservableCollection<StatisticheNazionalita.Model.Strutturericettive> CaricaStrutture()
		{
			ObservableCollection<StatisticheNazionalita.Model.Strutturericettive> listastrutture = new ObservableCollection<StatisticheNazionalita.Model.Strutturericettive>();
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				foreach (var item in db.strutturericettive)
				{
					StatisticheNazionalita.Model.Strutturericettive strutture = new Strutturericettive();
					Libreria.GestioneDB.CopiaProprieta(item, strutture);

					listastrutture.Add(strutture);
				}
			}
			return listastrutture;
		}

		internal ObservableCollection<StatisticheNazionalita.Model.Tipiincassi> CaricaTipiIncassi()
		{
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				ObservableCollection<Tipiincassi> tipiincassi = new ObservableCollection<Tipiincassi>();
				foreach (var item in db.tipiincassi)
				{
					// Only Id, Descrizione and swContanti are copied; any other column of
					// tipiincassi is left at its default.
					tipiincassi.Add(new Tipiincassi()
					{
						Id = item.Id,
						Descrizione = item.Descrizione,
						swContanti = item.swContanti
					});
				}
				// The collection is already fully built in memory, so returning inside the using
				// block is unaffected by disposing the context.
				return tipiincassi;
			}
		}

		internal ObservableCollection<StatisticheNazionalita.Model.Clifor> GetClifor()
		{
			ObservableCollection<StatisticheNazionalita.Model.Clifor> listaClifor = new ObservableCollection<StatisticheNazionalita.Model.Clifor>();
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				// The inner join drops clifor rows without a matching anagrafica, and the filter
				// keeps only clients with htlTipoCliente set; ToList runs the query while the
				// context is still open.
				var query =
				db.clifor.
				Join(
				db.anagrafica,
				TClifor => TClifor.IdAnagrafica,
				TAnag => TAnag.Id,
				(TClifor, TAnag) => new { TClifor, TAnag })
				.Where(x => x.TClifor.htlTipoCliente != null)
				.Select((f) => new { f.TClifor, f.TAnag.RagionprineVane }).ToList();

				foreach (var item5 in query)
				{
					StatisticheNazionalita.Model.Clifor clifor = new Clifor();
					Libreria.GestioneDB.CopiaProprieta(item5.TClifor, clifor);
					clifor.RagionprineVane = item5.RagionprineVane;
					listaClifor.Add(clifor);
				}
			}
			return listaClifor;
		}
	}
}
