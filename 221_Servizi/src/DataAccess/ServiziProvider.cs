/*
 * Loads and saves services (articoli rows that carry a service type) and their related data
 * through Entity Framework Core. Every method opens its own short-lived LibreriaDBContext. Read
 * methods copy entity rows into new Servizi.Model objects inside ObservableCollections. Write
 * methods look a row up by Id, insert it when it is missing, copy the model into it, save, and
 * write the generated Id back to the model. Three fields, filled by their own load methods, act as
 * lookups for CaricaServizi, CaricaServiziReparti and AggiornaServizi, so those loads must run
 * first on the same instance. Accorpa merges one article into another across many tables and then
 * deletes the old one.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.Model;
using Servizi.Model;
using GestioneAnagrafica.Model;
using Servizi.Views;
using System.Windows;
using System.Windows.Media;
using Libreria.DataContext;
using System.Data.Common;
using Microsoft.EntityFrameworkCore;

namespace Servizi.DataAccess
{
	/// <summary>
	/// An instance keeps state between calls: the three lookup collections below live as long as
	/// the instance. A caller that wants services to resolve their facility, department and colour
	/// must load those lists on the same instance first.
	/// </summary>
	public class ServiziProvider
	{
		/// <summary>
		/// Replaced by CaricaStruttureRicettive on each call. CaricaServizi and
		/// CaricaServiziReparti resolve IdStrutturaRicettiva against it, so it is empty until that
		/// load has run.
		/// </summary>
		private ObservableCollection<Servizi.Model.StruttureRicettive> LStruttureRicettive = new ObservableCollection<Servizi.Model.StruttureRicettive>();
		/// <summary>
		/// Replaced by CaricaReparti. It holds only leaf departments whose TipoProduzione is not 4,
		/// sorted by Descrizione. A price row whose department is not in it gets the "*** REPARTO
		/// ERRATO ***" label.
		/// </summary>
		private ObservableCollection<Servizi.Model.Reparti> LReparti = new ObservableCollection<Servizi.Model.Reparti>();
		/// <summary>
		/// Colour names taken from the Brushes properties. They are used to turn the stored Colore
		/// string into a Tabelle object when loading, and back into a name when saving.
		/// </summary>
		private ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaColori = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();

		public ServiziProvider()
		{
		}

		/// <summary>
		/// Adds one Tabelle per public property of System.Windows.Media.Brushes, with Descrizione
		/// set to the property name, such as "Red". The field itself is returned, so the caller and
		/// the provider share one collection and the same instances.
		/// </summary>
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetCaricaColoriZENRELOR()
		{
			foreach (System.Reflection.PropertyInfo propertyinfo in typeof(Brushes).GetProperties())
				ListaColori.Add(new Libreria.GestioneTabelle.Tabelle { Descrizione = propertyinfo.Name });
			return ListaColori;
		}

		/// <summary>
		/// Reads every strutturericettive row, without a filter. The returned collection is the
		/// field itself, so later lookups in CaricaServizi resolve to the same objects the caller
		/// holds.
		/// </summary>
		private ObservableCollection<Servizi.Model.StruttureRicettive> CaricaStruttureRicettive()
		{
			// A new collection is assigned first so that a second call replaces the list instead
			// of appending to the one a caller may still hold.
			LStruttureRicettive = new ObservableCollection<Servizi.Model.StruttureRicettive>();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				foreach (Libreria.Model.strutturericettive record in DBContext.strutturericettive)
				{
					var newrecord = new Servizi.Model.StruttureRicettive();
					Libreria.GestioneDB.CopiaProprieta(record, newrecord);
					LStruttureRicettive.Add(newrecord);
				}
			}
			return LStruttureRicettive;
		}

		/// <summary>
		/// Returns a fresh copy of every codiciiva row on each call and keeps nothing in the
		/// provider's fields.
		/// </summary>
		private ObservableCollection<Servizi.Model.Codiciiva> CaricaCodiciiva()
		{
			ObservableCollection<Servizi.Model.Codiciiva> LCodiciiva = new ObservableCollection<Servizi.Model.Codiciiva>();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				foreach (Libreria.Model.codiciiva record in DBContext.codiciiva)
				{
					Servizi.Model.Codiciiva newrecord = new Servizi.Model.Codiciiva();
					Libreria.GestioneDB.CopiaProprieta(record, newrecord);
					LCodiciiva.Add(newrecord);
				}
			}
			return LCodiciiva;
		}

		/// <summary>
		/// First throws InvalidOperationException when no company has this Id, so the caller must
		/// pass an existing id; the method returns that company's Codice.
		/// </summary>
		internal int CodiceAzienda(int idazienda)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				aziende TAzienda = DBContext.aziende.First<aziende>(x => x.Id == idazienda);
				return TAzienda.Codice;
			}
		}

		/// <summary>
		/// Works in two passes. It first copies every department whose TipoProduzione is not 4,
		/// then keeps only those that no other copied department names as IdParent. Example: A (Id
		/// 1), B (IdParent 1) and C (IdParent 1) give B and C, because A has two children. Since
		/// type 4 rows are filtered out before the child count, a parent whose only children are
		/// type 4 counts as a leaf.
		/// </summary>
		private ObservableCollection<Servizi.Model.Reparti> CaricaReparti()
		{
			ObservableCollection<Servizi.Model.Reparti> LListaReparti = new ObservableCollection<Servizi.Model.Reparti>();
			ObservableCollection<Servizi.Model.Reparti> LListaRepartiTutti = new ObservableCollection<Servizi.Model.Reparti>();
			Servizi.Model.Reparti repartototale = new Servizi.Model.Reparti();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				// The TipoProduzione filter runs in the database, and the foreach is what executes
				// the query.
				var result = DBContext.reparti.Where(x => x.TipoProduzione != 4);
				foreach (Libreria.Model.reparti record in result)
				{
					Servizi.Model.Reparti newrecord = new Servizi.Model.Reparti();
					Libreria.GestioneDB.CopiaProprieta(record, newrecord);
					LListaRepartiTutti.Add(newrecord);
				}

			}
			foreach (var item in LListaRepartiTutti)
			{
				// The count is taken over the in-memory list, so each department scans the whole
				// list once.
				int NumeroSottoReparti = LListaRepartiTutti.Where(x => x.IdParent == item.Id).Count();
				if (NumeroSottoReparti == 0)
				{
					// A second copy is made, so the objects stored in LReparti are not the ones in
					// LListaRepartiTutti.
					Servizi.Model.Reparti newrecord = new Servizi.Model.Reparti();
					Libreria.GestioneDB.CopiaProprieta(item, newrecord);
					LListaReparti.Add(newrecord);
				}
			};
			// The sorted result replaces LReparti. The caller receives that same collection, so
			// editing it also changes the lookup used by CaricaServizi.
			LReparti = new ObservableCollection<Servizi.Model.Reparti>(LListaReparti.OrderBy(o => o.Descrizione));
			ObservableCollection<Servizi.Model.Reparti> GlobalListaReparti = LReparti;
			return GlobalListaReparti;
		}

		/// <summary>
		/// Loads the services of the facility's company: every article that has a service type,
		/// except type M articles that are not fixed-price menus. Each gets bridator price rows for this
		/// facility and bridator translations.
		/// </summary>
		private ObservableCollection<Servizi.Model.Servizi> CaricaServizi(Servizi.Model.StruttureRicettive strutturacorrente, ObservableCollection<Lingue> listalingue)
		{
			// When there is no facility, or the facility has no company, the method skips the
			// query and returns an empty sorted collection.
			ObservableCollection<Servizi.Model.Servizi> LServizi = new ObservableCollection<Servizi.Model.Servizi>();
			if (strutturacorrente != null && strutturacorrente.IdAzienda != null)
			{
				using (LibreriaDBContext DBContext = new LibreriaDBContext())
				{
					// Example of the filter: a type "A" article passes, a type "M" article passes
					// only when htlswGPAMenuPrezzoFisso is true, and a null type never passes. The
					// projection fetches, in one query run by ToList, each article with its price
					// rows for this facility only, all its translations and the description of its
					// goods group.
					var result = DBContext.articoli.Where(Tarticoli => Tarticoli.IdAziende == strutturacorrente.IdAzienda && Tarticoli.htlTipoServizio != null && (Tarticoli.htlTipoServizio != "M" || (Tarticoli.htlTipoServizio == "M" && Tarticoli.htlswGPAMenuPrezzoFisso == true))).Select(Tarticoli => new
					{
						articolo = Tarticoli,
						servizireparti = Tarticoli.servizireparti.Where(Trep => Trep.IdStrutturaRicettiva == strutturacorrente.Id),
						traduzioni = Tarticoli.traduzioni.Select(Ttrad => Ttrad),
						gruppomerce = Tarticoli.gruppimerce.Descrizione
					}).ToList();
					foreach (var item in result)
					{
						Servizi.Model.Servizi TServizi = new Servizi.Model.Servizi();
						TServizi.ServiziReparti = new ObservableCollection<Servizireparti>();
						Libreria.GestioneDB.CopiaProprieta(item.articolo, TServizi);
						// Colore is matched by name against ListaColori, which is filled only by
						// GetCaricaColoriZENRELOR; if that has not run, every service gets a null
						// colour.
						TServizi.Colore = ListaColori.FirstOrDefault(x => x.Descrizione == item.articolo.Colore);
						// The goods group description comes from the projection, so there is no
						// lookup per service.
						TServizi.CategoriaMerceologica = item.gruppomerce;
						foreach (var recordsr in item.servizireparti)
						{
							Servizireparti Tsr = new Servizireparti();
							Tsr.Id = recordsr.Id;
							// Both lookups use the provider's fields and give null when the
							// department or facility is missing. That happens when CaricaReparti
							// or CaricaStruttureRicettive has not run, or when the department is
							// not a leaf or is of TipoProduzione 4.
							Tsr.Reparto = LReparti.FirstOrDefault(z => z.Id == recordsr.IdReparto);
							Tsr.StrutturaRicettiva = LStruttureRicettive.FirstOrDefault(z => z.Id == recordsr.IdStrutturaRicettiva);
							Tsr.Prezzo = recordsr.Prezzo;
							if (Tsr.Reparto != null)
								Tsr.DescrizioneReparto = Tsr.Reparto.Descrizione;
							else
								Tsr.DescrizioneReparto = "*** REPARTO ERRATO ***";
							TServizi.ServiziReparti.Add(Tsr);
						}
						foreach (var recordt in item.traduzioni)
						{
							Traduzioni Ttr = new Traduzioni();
							Ttr.Id = recordt.Id;
							Ttr.CodiceLingua = recordt.CodiceLingua;
							Ttr.IdArticoli = recordt.IdArticoli;
							// First throws when a translation's CodiceLingua is not in
							// listalingue, so listalingue must contain every language used by any
							// translation.
							Ttr.DescrizioneLingua = listalingue.First(x => x.Codice == recordt.CodiceLingua).Descrizione;
							Ttr.Descrizione = recordt.Descrizione;
							Ttr.DescrizioneAggiuntiva = recordt.DescrizioneAggiuntiva;
							TServizi.ListaTraduzioni.Add(Ttr);
						}
						LServizi.Add(TServizi);
					}
				}
			}
			// Sorted by service type, then by description. Example: type "A" services come before
			// type "M", and within a type they follow alphabetical order.
			ObservableCollection<Servizi.Model.Servizi> GlobalListaServizi = new ObservableCollection<Servizi.Model.Servizi>(
						LServizi.OrderBy(x => x.htlTipoServizio).ThenBy(x => x.Descrizione)
				   );
			return GlobalListaServizi;
		}

		/// <summary>
		/// Loads the price rows of one service in one facility, with all five prices. Unlike
		/// CaricaServizi, it fills IdServizio and DescrizioneSR.
		/// </summary>
		private ObservableCollection<Servizi.Model.Servizireparti> CaricaServiziReparti(int idservizio, int idstruttura)
		{
			ObservableCollection<Servizi.Model.Servizireparti> LServiziReparti = new ObservableCollection<Servizi.Model.Servizireparti>();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				var result = DBContext.servizireparti.Where(z => z.IdServizio == idservizio && z.IdStrutturaRicettiva == idstruttura);
				foreach (Libreria.Model.servizireparti record in result)
				{
					Servizi.Model.Servizireparti TServizireparti = new Servizi.Model.Servizireparti();
					TServizireparti.Id = record.Id;
					TServizireparti.IdServizio = record.IdServizio;
					TServizireparti.StrutturaRicettiva = LStruttureRicettive.FirstOrDefault(z => z.Id == record.IdStrutturaRicettiva);
					// StrutturaRicettiva is dereferenced without a check. CaricaStruttureRicettive
					// must have run on this instance and must include the facility, or this line
					// throws NullReferenceException.
					TServizireparti.DescrizioneSR = TServizireparti.StrutturaRicettiva.Descrizione;
					TServizireparti.Reparto = LReparti.FirstOrDefault(z => z.Id == record.IdReparto);
					if (TServizireparti.Reparto != null)
						TServizireparti.DescrizioneReparto = TServizireparti.Reparto.Descrizione;
					else
						TServizireparti.DescrizioneReparto = "*** REPARTO ERRATO ***";
					TServizireparti.Prezzo = record.Prezzo;
					TServizireparti.Prezzo1 = record.Prezzo1;
					TServizireparti.Prezzo2 = record.Prezzo2;
					TServizireparti.Prezzo3 = record.Prezzo3;
					TServizireparti.Prezzo4 = record.Prezzo4;
					LServiziReparti.Add(TServizireparti);
				}
			}
			ObservableCollection<Servizi.Model.Servizireparti> GlobalListaServiziReparti = LServiziReparti;
			return GlobalListaServiziReparti;
		}

		/// <summary>
		/// Returns every serviziquote row of the service. No facility filter applies here, and the
		/// lookup fields are not used.
		/// </summary>
		private ObservableCollection<Servizi.Model.Serviziquote> CaricaServiziQuote(int idservizio)
		{
			ObservableCollection<Servizi.Model.Serviziquote> LServiziQuote = new ObservableCollection<Servizi.Model.Serviziquote>();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				var result = DBContext.serviziquote.Where(z => z.IdServizio == idservizio);
				foreach (Libreria.Model.serviziquote record in result)
				{
					Servizi.Model.Serviziquote TServiziquote = new Servizi.Model.Serviziquote();
					Libreria.GestioneDB.CopiaProprieta(record, TServiziquote);
					LServiziQuote.Add(TServiziquote);
				}
			}
			ObservableCollection<Servizi.Model.Serviziquote> GlobalListaServiziQuote = LServiziQuote;
			return GlobalListaServiziQuote;
		}

		/// <summary>
		/// Builds the price list of one department in one facility. obsoletoFiltro works as
		/// follows: null keeps all rows, "S" keeps articles with a DataFineUtilizzo, "N" keeps
		/// those without one, and any other value matches no row. The goods group filter runs in
		/// memory after the query, and a null group keeps every row.
		/// </summary>
		private ObservableCollection<Servizi.Model.Listini> CaricaServiziListini(int idstruttura, int idreparto, GruppiMerceologici gruppimerceFiltro, string obsoletoFiltro)
		{
			ObservableCollection<Servizi.Model.Listini> LServiziListini = new ObservableCollection<Servizi.Model.Listini>();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				// The navigation properties used in Select become joins in the SQL; EF Core
				// ignores the Include when the query ends in a projection like this one.
				var LListaServiziListino = DBContext.servizireparti.Include("articoli").Where(z => z.IdStrutturaRicettiva == idstruttura && z.IdReparto == idreparto && (obsoletoFiltro == null || (obsoletoFiltro == "S" && z.articoli.DataFineUtilizzo != null) || (obsoletoFiltro == "N" && z.articoli.DataFineUtilizzo == null))).Select(c => new Servizi.Model.Listini()
				{
					Id = c.Id,
					Codice = c.articoli.Codice,
					Descrizione = c.articoli.Descrizione,
					Prezzo = c.Prezzo,
					Prezzo1 = c.Prezzo1,
					Prezzo2 = c.Prezzo2,
					Prezzo3 = c.Prezzo3,
					Prezzo4 = c.Prezzo4,
					DescrizioneSR = c.strutturericettive.Descrizione,
					IdGruppoMerce = c.articoli.IdGruppoMerce
				});
				foreach (var record in LListaServiziListino)
				{
					if (gruppimerceFiltro == null || gruppimerceFiltro.Id == record.IdGruppoMerce)
					{
						Listini TListini = new Listini();
						// The query already produces Listini objects; each one is copied into a
						// new Listini before it is added.
						Libreria.GestioneDB.CopiaProprieta(record, TListini);
						LServiziListini.Add(TListini);
					}
				}
			}
			ObservableCollection<Servizi.Model.Listini> GlobalListaServiziListini = LServiziListini;
			return GlobalListaServiziListini;
		}

		//Chiamante
		public ObservableCollection<Servizi.Model.StruttureRicettive> GetCaricaStruttureRicettive()
		{
			return CaricaStruttureRicettive();
		}

		public ObservableCollection<Servizi.Model.Reparti> GetCaricaReparti()
		{
			return CaricaReparti();
		}

		public ObservableCollection<Servizi.Model.Codiciiva> GetCaricaiva()
		{
			return CaricaCodiciiva();
		}

		//Chiamante
		public ObservableCollection<Servizi.Model.Servizi> GetCaricaServizi(Servizi.Model.StruttureRicettive strutturacorrente, ObservableCollection<Lingue> listalingue)
		{
			return CaricaServizi(strutturacorrente, listalingue);
		}

		public ObservableCollection<Servizi.Model.Servizireparti> GetCaricaServiziReparti(int idservizio, int idstruttura)
		{
			return CaricaServiziReparti(idservizio, idstruttura);
		}

		public ObservableCollection<Servizi.Model.Serviziquote> GetCaricaServiziQuote(int idservizio)
		{
			return CaricaServiziQuote(idservizio);
		}

		public ObservableCollection<Servizi.Model.Listini> GetCaricaServiziListini(int idstruttura, int idreparto, GruppiMerceologici GruppimerceFiltro, string ObsoletoFiltro)
		{
			return CaricaServiziListini(idstruttura, idreparto, GruppimerceFiltro, ObsoletoFiltro);
		}

		/// <summary>
		/// Inserts or updates the articoli row matching TServizi.Id, then writes the generated Id
		/// back so that a second call updates instead of inserting again.
		/// </summary>
		public void AggiornaServizi(Servizi.Model.Servizi TServizi)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				// An IdUnitaMisura of 0 means no unit was chosen, so the PZ unit is used and is
				// created first if it is missing. It is saved on bridator own so that bridator Id exists
				// before the service refers to it.
				if (TServizi.IdUnitaMisura == 0)
				{
					unitamisure TUnitamisura = DBContext.unitamisure.FirstOrDefault(x => x.Codice == "PZ");
					if (TUnitamisura == null)
					{
						TUnitamisura = new unitamisure()
						{
							Codice = "PZ",
							Descrizione = "PEZZI",
							NumeroMisure = 1,
							TipoMisura = "PEZZI"
						};
						DBContext.unitamisure.Add(TUnitamisura);
						DBContext.SaveChanges();
					}
					// The unit Id is set on the model before the copy below, so the article row
					// receives it too.
					TServizi.IdUnitaMisura = TUnitamisura.Id;

				}
				// An Id of 0, or an Id with no row, leads to a new tracked article that is
				// inserted by the SaveChanges below.
				articoli record = DBContext.articoli.FirstOrDefault(z => z.Id == TServizi.Id);
				if (record == null)
				{
					record = new articoli();
					DBContext.articoli.Add(record);
				}

				// The whole model is copied first. Colore is then set to the name of the chosen
				// colour, because the model holds a Tabelle object and the row stores a string.
				Libreria.GestioneDB.CopiaProprieta(TServizi, record);
				if (TServizi.Colore != null)
					record.Colore = ListaColori.FirstOrDefault(x => x.Descrizione == TServizi.Colore.Descrizione).Descrizione;
				DBContext.SaveChanges();
				TServizi.Id = record.Id;
			}
		}

		/// <summary>
		/// Marks the service's price rows, quotes and translations, then the article itself, for
		/// deletion. One SaveChanges applies them all together. If the article row is not found,
		/// SaveChanges is never called and nothing is deleted.
		/// </summary>
		public void CancellaServizi(Servizi.Model.Servizi TServizi)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				var ServiziReparti = DBContext.servizireparti.Where(z => z.IdServizio == TServizi.Id);
				foreach (Libreria.Model.servizireparti record in ServiziReparti)
					DBContext.Remove(record);
				var ServiziQuote = DBContext.serviziquote.Where(z => z.IdServizio == TServizi.Id);
				foreach (Libreria.Model.serviziquote record in ServiziQuote)
					DBContext.Remove(record);
				var ServiziTraduzioni = DBContext.traduzioni.Where(z => z.IdArticoli == TServizi.Id);
				foreach (Libreria.Model.traduzioni record in ServiziTraduzioni)
					DBContext.Remove(record);
				Libreria.Model.articoli record2 = DBContext.articoli.FirstOrDefault(z => z.Id == TServizi.Id);
				if (record2 != null)
				{
					DBContext.Remove(record2);
					DBContext.SaveChanges();
				}
			}
		}

		/// <summary>
		/// Inserts or updates one price row. StrutturaRicettiva and Reparto must both be set,
		/// because only their Ids are stored. All five prices are copied, and the new Id is written
		/// back.
		/// </summary>
		public void AggiornaServiziReparti(Servizi.Model.Servizireparti TServiziReparti)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.servizireparti record = DBContext.servizireparti.FirstOrDefault(z => z.Id == TServiziReparti.Id);
				if (record == null)
				{
					record = new servizireparti();
					DBContext.servizireparti.Add(record);
				}
				record.IdServizio = TServiziReparti.IdServizio;
				record.IdStrutturaRicettiva = TServiziReparti.StrutturaRicettiva.Id;
				record.IdReparto = TServiziReparti.Reparto.Id;
				record.Prezzo = TServiziReparti.Prezzo;
				record.Prezzo1 = TServiziReparti.Prezzo1;
				record.Prezzo2 = TServiziReparti.Prezzo2;
				record.Prezzo3 = TServiziReparti.Prezzo3;
				record.Prezzo4 = TServiziReparti.Prezzo4;
				DBContext.SaveChanges();
				TServiziReparti.Id = record.Id;
			}
		}

		/// <summary>
		/// Deletes by Id and does nothing when the row is already gone.
		/// </summary>
		public void CancellaServiziReparti(Servizi.Model.Servizireparti TServizireparti)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.servizireparti record = DBContext.servizireparti.FirstOrDefault(z => z.Id == TServizireparti.Id);
				if (record != null)
				{
					DBContext.Remove(record);
					DBContext.SaveChanges();
				}
			}
		}

		/// <summary>
		/// Inserts or updates a quote through CopiaProprieta and writes the generated Id back to
		/// the model.
		/// </summary>
		public void AggiornaServiziQuote(Servizi.Model.Serviziquote TServiziQuote)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.serviziquote record = DBContext.serviziquote.FirstOrDefault(z => z.Id == TServiziQuote.Id);
				if (record == null)
				{
					record = new serviziquote();
					DBContext.serviziquote.Add(record);
				}
				Libreria.GestioneDB.CopiaProprieta(TServiziQuote, record);
				DBContext.SaveChanges();
				TServiziQuote.Id = record.Id;
			}
		}

		/// <summary>
		/// Deletes by Id and does nothing when the row is already gone.
		/// </summary>
		public void CancellaServiziQuote(Servizi.Model.Serviziquote TServiziQuote)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.serviziquote record = DBContext.serviziquote.FirstOrDefault(z => z.Id == TServiziQuote.Id);
				if (record != null)
				{
					DBContext.Remove(record);
					DBContext.SaveChanges();
				}
			}
		}

		/// <summary>
		/// Saves the edited base prices of a price list built by CaricaServiziListini, where each
		/// Listini.Id is the Id of a servizireparti row.
		/// </summary>
		public void AggiornaServiziListino(ObservableCollection<Servizi.Model.Listini> TListini)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				foreach (Listini record in TListini)
				{
					// Only the base Prezzo is written; Prezzo1 to Prezzo4 are not changed. Each
					// row is saved on bridator own, and an Id that no longer exists throws.
					Libreria.Model.servizireparti record2 = DBContext.servizireparti.FirstOrDefault(z => z.Id == record.Id);
					record2.Prezzo = record.Prezzo;
					DBContext.SaveChanges();
				}
			}
		}

		/// <summary>
		/// Copies the base price of each listed row to the same service and facility in department
		/// idreparto. An existing target row is overwritten, while a missing one is created only
		/// when res is Yes; otherwise that row is skipped. Example: a row for service 5, facility
		/// 2, priced 12.50, with idreparto 7, looks for (5, 2, 7). When it is absent and res is
		/// Yes, the method inserts it with Prezzo 12.50 and leaves Prezzo1 to Prezzo4 at their
		/// defaults.
		/// </summary>
		public void DuplicaServiziListino(ObservableCollection<Servizi.Model.Listini> TListini, int idreparto, MessageBoxResult res)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				foreach (Listini record in TListini)
				{
					Libreria.Model.servizireparti recordsr = DBContext.servizireparti.FirstOrDefault(z => z.Id == record.Id);
					// recordsr is used without a null check, so every Listini.Id must still exist
					// in servizireparti.
					Libreria.Model.servizireparti recordsrfl = DBContext.servizireparti.FirstOrDefault(z => z.IdServizio == recordsr.IdServizio && z.IdStrutturaRicettiva == recordsr.IdStrutturaRicettiva && z.IdReparto == idreparto);
					if (recordsrfl == null && (res == MessageBoxResult.Yes))
					{
						recordsrfl = new Libreria.Model.servizireparti();
						recordsrfl.IdReparto = idreparto;
						recordsrfl.IdStrutturaRicettiva = recordsr.IdStrutturaRicettiva;
						recordsrfl.IdServizio = recordsr.IdServizio;
						DBContext.servizireparti.Add(recordsrfl);
					}
					if (recordsrfl != null)
					{
						recordsrfl.Prezzo = record.Prezzo;
						DBContext.SaveChanges();
					}
				}
			}
		}

		/// <summary>
		/// Returns every goods group plus one blank entry, so a list can offer "no filter". Each
		/// row is copied twice and then sorted by Descrizione, which places the blank "" ahead of
		/// any non-empty description.
		/// </summary>
		internal ObservableCollection<GruppiMerceologici> GetGruppiMerceologici()
		{
			ObservableCollection<GruppiMerceologici> LGruppiMerceologici = new ObservableCollection<GruppiMerceologici>();
			ObservableCollection<GruppiMerceologici> RestituisciGruppiMerceologici = new ObservableCollection<GruppiMerceologici>();
			GruppiMerceologici Rec = new GruppiMerceologici();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				var result = DBContext.gruppimerce;
				// The blank entry is added before the query runs and carries only an empty
				// Descrizione.
				RestituisciGruppiMerceologici.Add(new GruppiMerceologici { Descrizione = "" });
				foreach (Libreria.Model.gruppimerce record in result)
				{
					GruppiMerceologici Tgruppimerceologici = new GruppiMerceologici();
					Libreria.GestioneDB.CopiaProprieta(record, Tgruppimerceologici);
					RestituisciGruppiMerceologici.Add(Tgruppimerceologici);
				}
			}
			foreach (GruppiMerceologici item in RestituisciGruppiMerceologici)
			{
				GruppiMerceologici recordtxt = new GruppiMerceologici();
				Libreria.GestioneDB.CopiaProprieta(item, recordtxt);
				LGruppiMerceologici.Add(recordtxt);
			}
			ObservableCollection<GruppiMerceologici> LListaGruppiMerceologici = new ObservableCollection<GruppiMerceologici>(
			LGruppiMerceologici.OrderBy(o => o.Descrizione));
			return LListaGruppiMerceologici;
		}

		/// <summary>
		/// Inserts or updates one translation and writes the generated Id back, so later edits of
		/// the same item update it.
		/// </summary>
		internal void AggiornaTraduzione(Traduzioni itemdarec)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.traduzioni record = DBContext.traduzioni.FirstOrDefault(z => z.Id == itemdarec.Id);
				if (record == null)
				{
					record = new traduzioni();
					DBContext.traduzioni.Add(record);
				}
				Libreria.GestioneDB.CopiaProprieta(itemdarec, record);
				DBContext.SaveChanges();
				itemdarec.Id = record.Id;
			}
		}

		/// <summary>
		/// Deletes by Id and does nothing when the translation is already gone.
		/// </summary>
		internal void CancellaTraduzione(Traduzioni itemdacanc)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.traduzioni record = DBContext.traduzioni.FirstOrDefault(z => z.Id == itemdacanc.Id);
				if (record != null)
				{
					DBContext.traduzioni.Remove(record);
					DBContext.SaveChanges();
				}
			}
		}

		/// <summary>
		/// Merges article idelementodaaccorpare into idelementonuovo. It first repoints tracked
		/// references: self-links in articoli, then group details. It then runs raw SQL updates on
		/// tables that only hold a plain reference. Next, for child tables where the new article
		/// may already have an equivalent row, it moves the old row when there is no clash and
		/// deletes it when there is one. Finally it saves and deletes the old article.
		/// </summary>
		internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				// This loop reads every row of articoli into the context, not only those referring
				// to the old id, so bridator cost grows with the whole catalogue.
				foreach (Libreria.Model.articoli Tarticoli in DBContext.articoli)
				{
					// These three fields are self-references between articles. Any article that
					// pointed at the old id now points at the new one.
					if (Tarticoli.IdCodiceArticoloVuoto == idelementodaaccorpare)
						Tarticoli.IdCodiceArticoloVuoto = idelementonuovo;
					if (Tarticoli.IdArticoloFatturaDifferita == idelementodaaccorpare)
						Tarticoli.IdArticoloFatturaDifferita = idelementonuovo;
					if (Tarticoli.htlIdArticoloScarico == idelementodaaccorpare)
						Tarticoli.htlIdArticoloScarico = idelementonuovo;
				}
				// First throws when the old article does not exist. That happens before any save,
				// so nothing is written.
				var result = DBContext.articoli.First(x => x.Id == idelementodaaccorpare);
				var record2 = DBContext.raggruppamentoarticolidettaglio.Where(trad => trad.tipoDettaglio == "A" && trad.IdArticolo == idelementodaaccorpare);

				foreach (Libreria.Model.raggruppamentoarticolidettaglio item in record2.ToList())
				{
					if (item.tipoDettaglio == "A" && item.IdArticolo == idelementodaaccorpare)
					{
						// When the new article is already in the same group, the old detail row is
						// deleted rather than moved, so the group does not list the article twice.
						var result3 = DBContext.raggruppamentoarticolidettaglio.FirstOrDefault(x => x.IdRaggruppamento == item.IdRaggruppamento && x.tipoDettaglio == "A" && x.IdArticolo == idelementonuovo);
						if (result3 == null)
							item.IdArticolo = idelementonuovo;
						else
							DBContext.Remove(item);
					}
				}
				// The raw statements run on the context's own connection and bypass change
				// tracking, so entities already loaded are not refreshed by them.
				var connection1 = DBContext.Database.GetDbConnection();
				connection1.Open();
				using (DbCommand command = connection1.CreateCommand())
				{
					// The same pair of parameters is added for each statement and then cleared,
					// because a DbCommand keeps bridator parameter collection between executions and a
					// second add of the same name would be refused.
					string stringa = string.Format("Update prodottiinterno set idarticoli=@idelementonuovo WHERE IdArticoli = @idelementodaaccorpare");
					command.CommandText = stringa;
					// The parameters are Microsoft.Data.SqlClient types, so these commands assume
					// a SQL Server connection.
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update dafatturare set idarticolo=@idelementonuovo WHERE idarticolo= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update commesse set idprodotto=@idelementonuovo WHERE idprodotto= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update tipologierisorse set idservizi=@idelementonuovo WHERE idservizi= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update movimentimagazzinoarticoli set idarticolo=@idelementonuovo WHERE idarticolo= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update ctrhotelprezzi set IdServizi=@idelementonuovo WHERE IdServizi= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update ctrhoteladdebiti set IdServizi=@idelementonuovo WHERE IdServizi= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update prenotazioniaddebiti set IdServizio=@idelementonuovo WHERE IdServizio= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update addebiti set IdServizi=@idelementonuovo WHERE IdServizi= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update obvitix set IdArrangiamentoDefault=@idelementonuovo WHERE IdArrangiamentoDefault= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update cassadettaglio set idservizi=@idelementonuovo WHERE idservizi= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update anagrafica set IdArrangiamento=@idelementonuovo WHERE IdArrangiamento= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update stampantiruoli set IdArticolo=@idelementonuovo WHERE IdArticolo= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update movimentiparcellazione set idservizio=@idelementonuovo WHERE idservizio= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update dgparcellazione set IdServizioCompenso=@idelementonuovo WHERE IdServizioCompenso= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update dgparcellazione set IdServizioMovimentiContabili=@idelementonuovo WHERE IdServizioMovimentiContabili= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update dgparcellazione set IdServizioMovimentiIVA=@idelementonuovo WHERE IdServizioMovimentiIVA= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update dgparcellazione set IdServizioCedoliniPaga=@idelementonuovo WHERE IdServizioCedoliniPaga= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update dgparcellazione set IdServizioDeleghe=@idelementonuovo WHERE IdServizioDeleghe= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					stringa = string.Format("Update dgparcellazione set IdServizioFattura=@idelementonuovo WHERE IdServizioFattura= @idelementodaaccorpare");
					command.CommandText = stringa;
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementonuovo", idelementonuovo));
					command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
					command.ExecuteNonQuery();
					command.Parameters.Clear();
					// This flushes the tracked changes made above, on articoli and
					// raggruppamentoarticolidettaglio, before the next group of tracked edits.
					DBContext.SaveChanges();
				}
				// A commission row moves to the new article only when no commission row exists for
				// it yet; otherwise the old row is deleted.
				var result5 = DBContext.agentiprovvigioni.Where(x => x.IdArticoli == idelementodaaccorpare);
				foreach (Libreria.Model.agentiprovvigioni tap in result5.ToList())
				{
					var result6 = DBContext.agentiprovvigioni.FirstOrDefault(x => x.IdArticoli == idelementonuovo);
					if (result6 == null)
						tap.IdArticoli = idelementonuovo;
					else
						DBContext.Remove(tap);
				}
				// These links have the old article as the substitute. A link moves only when the
				// same main article does not already have the new article as a substitute.
				var result7 = DBContext.articolisostitutivi.Where(x => x.IdSostitutivo == idelementodaaccorpare);
				foreach (Libreria.Model.articolisostitutivi tas in result7.ToList())
				{
					Libreria.Model.articolisostitutivi result8 = DBContext.articolisostitutivi.FirstOrDefault(x => x.IdArticolo == tas.IdArticolo && x.IdSostitutivo == idelementonuovo);
					if (result8 == null)
						tas.IdSostitutivo = idelementonuovo;
					else
						DBContext.Remove(tas);
				}
				// These links have the old article as the main article. They move only when the
				// new article has no substitute links at all; otherwise they are deleted.
				var result14 = DBContext.articolisostitutivi.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.articolisostitutivi tas in result14.ToList())
				{
					Libreria.Model.articolisostitutivi result15 = DBContext.articolisostitutivi.FirstOrDefault(x => x.IdArticolo == idelementonuovo);
					if (result15 == null)
						tas.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(tas);
				}
				// A barcode moves unless the new article already has the same barcode, in which
				// case the old row is deleted.
				var result18 = DBContext.articolibarcode.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.articolibarcode tab in result18.ToList())
				{
					Libreria.Model.articolibarcode result19 = DBContext.articolibarcode.FirstOrDefault(x => x.IdArticolo == idelementonuovo && x.BarCode == tab.BarCode);
					if (result19 == null)
						tab.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(tab);
				}
				// Customer and supplier rows are matched per IdCliente, so a customer that already
				// has a row for the new article keeps only that row.
				var result20 = DBContext.articoliclifor.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.articoliclifor tac in result20.ToList())
				{
					Libreria.Model.articoliclifor result21 = DBContext.articoliclifor.FirstOrDefault(x => x.IdArticolo == idelementonuovo && x.IdCliente == tac.IdCliente);
					if (result21 == null)
						tac.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(tac);
				}
				// The old article as a component: it is replaced by the new one in each parent's
				// bill of materials, unless that parent already lists the new article.
				var result24 = DBContext.articolidistintabase.Where(x => x.IdArticoloFiglio == idelementodaaccorpare);
				foreach (Libreria.Model.articolidistintabase tadbf in result24.ToList())
				{
					Libreria.Model.articolidistintabase result25 = DBContext.articolidistintabase.FirstOrDefault(x => x.IdArticolo == tadbf.IdArticolo && x.IdArticoloFiglio == idelementonuovo);
					if (result25 == null)
						tadbf.IdArticoloFiglio = idelementonuovo;
					else
						DBContext.Remove(tadbf);
				}
				// The old article as a parent: its component rows move only when the new article
				// has no component rows at all; otherwise they are deleted.
				var result26 = DBContext.articolidistintabase.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.articolidistintabase record in result26.ToList())
				{
					Libreria.Model.articolidistintabase result27b = DBContext.articolidistintabase.FirstOrDefault(x => x.IdArticolo == idelementonuovo);
					if (result27b == null)
						record.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(record);
				}
				var result27 = DBContext.articoliunitamisure.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.articoliunitamisure taum in result27.ToList())
				{
					Libreria.Model.articoliunitamisure result28 = DBContext.articoliunitamisure.FirstOrDefault(x => x.IdArticolo == idelementonuovo);
					if (result28 == null)
						taum.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(taum);
				}
				var result29 = DBContext.articolitaglie.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.articolitaglie tat in result29.ToList())
				{
					Libreria.Model.articolitaglie result30 = DBContext.articolitaglie.FirstOrDefault(x => x.IdArticolo == idelementonuovo);
					if (result30 == null)
						tat.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(tat);
				}
				//potrebbero essere esistere più di uno perchè univoco con idarticoli e iddepositi
				var result31 = DBContext.giacenze.Where(x => x.articolideposito.IdArticolo == idelementodaaccorpare);
				// Stock rows of the old article are always deleted and never moved. This happens
				// before the article-warehouse rows they refer to are moved or deleted below.
				foreach (Libreria.Model.giacenze tag in result31.ToList())
				{
					DBContext.giacenze.Remove(tag);
				}
				// Warehouse rows move only when the new article has no warehouse row at all;
				// otherwise they are deleted.
				var result32 = DBContext.articolideposito.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.articolideposito tad in result32.ToList())
				{
					Libreria.Model.articolideposito result33 = DBContext.articolideposito.FirstOrDefault(x => x.IdArticolo == idelementonuovo);
					if (result33 == null)
						tad.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(tad);
				}
				var result44 = DBContext.prezzinettiarticoli.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.prezzinettiarticoli tapna in result44.ToList())
				{
					Libreria.Model.prezzinettiarticoli result45 = DBContext.prezzinettiarticoli.FirstOrDefault(x => x.IdArticolo == idelementonuovo);
					if (result45 == null)
						tapna.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(tapna);
				}
				// A promotion row moves unless the same promotion already lists the new article.
				var result46 = DBContext.promozioniarticoli.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.promozioniarticoli tapm in result46.ToList())
				{
					Libreria.Model.promozioniarticoli result47 = DBContext.promozioniarticoli.FirstOrDefault(x => x.IdPromozioni == tapm.IdPromozioni && x.IdArticolo == idelementonuovo);
					if (result47 == null)
						tapm.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(tapm);
				}
				// Resource types reached through the old article's navigation property are
				// repointed to the new service.
				foreach (Libreria.Model.tipologierisorse ttr in result.tipologierisorse.ToList())
				{
					ttr.IdServizi = idelementonuovo;
				}
				// Quotes move only when the new service has no quote at all; otherwise the old
				// service's quotes are deleted.
				var result57 = DBContext.serviziquote.Where(z => z.IdServizio == idelementodaaccorpare);
				foreach (Libreria.Model.serviziquote TServiziquote in result57.ToList())
				{
					Libreria.Model.serviziquote record58 = DBContext.serviziquote.FirstOrDefault(z => z.IdServizio == idelementonuovo);
					if (record58 == null)
						TServiziquote.IdServizio = idelementonuovo;
					else
						DBContext.Remove(TServiziquote);
				}
				// A price row is moved only when the new service has none for the same department
				// and facility, so on duplicates the new service keeps bridator own price.
				var ServiziReparti = DBContext.servizireparti.Where(z => z.IdServizio == idelementodaaccorpare);
				foreach (Libreria.Model.servizireparti Tsr in ServiziReparti.ToList())
				{
					Libreria.Model.servizireparti TTsr = DBContext.servizireparti.FirstOrDefault(z => z.IdReparto == Tsr.IdReparto && z.IdStrutturaRicettiva == Tsr.IdStrutturaRicettiva && z.IdServizio == idelementonuovo);
					if (TTsr == null)
						Tsr.IdServizio = idelementonuovo;
					else
						DBContext.Remove(Tsr);
				}
				var result63 = DBContext.raccordihotelmovimenti.Where(x => x.IdArticolo == idelementodaaccorpare);
				foreach (Libreria.Model.raccordihotelmovimenti arm in result63.ToList())
				{
					// Links to hotel movements are matched per Tipo, so the new article keeps its
					// own link wherever it already has one of the same type.
					Libreria.Model.raccordihotelmovimenti result64 = DBContext.raccordihotelmovimenti.FirstOrDefault(x => x.Tipo == arm.Tipo && x.IdArticolo == idelementonuovo);
					if (result64 == null)
						arm.IdArticolo = idelementonuovo;
					else
						DBContext.Remove(arm);
				}
				// Translations are matched per language, so the new service keeps bridator own text
				// wherever both services have one.
				var result59 = DBContext.traduzioni.Where(x => x.IdArticoli == idelementodaaccorpare);
				foreach (Libreria.Model.traduzioni ttr in result59.ToList())
				{
					Libreria.Model.traduzioni record60 = DBContext.traduzioni.FirstOrDefault(x => x.IdArticoli == idelementonuovo && x.CodiceLingua == ttr.CodiceLingua);
					if (record60 == null)
						ttr.IdArticoli = idelementonuovo;
					else
						DBContext.Remove(ttr);
				}
				// All moved and deleted dependent rows are saved first. Only then is the old
				// article removed and saved, so the delete does not run while rows still refer to
				// it.
				DBContext.SaveChanges();
				DBContext.Remove(result);
				DBContext.SaveChanges();
			}
		}

		/// <summary>
		/// Loads the packages of the facility's company together with their charges. The article
		/// and department of each charge are eager-loaded, so the copies can be made from them
		/// inside the using block. When there is no facility or no company, the list comes back
		/// empty.
		/// </summary>
		internal ObservableCollection<Servizi.Model.Pacchetti> GetCaricaPacchetti(Servizi.Model.StruttureRicettive strutturacorrente)
		{
			ObservableCollection<Servizi.Model.Pacchetti> LListapacchetti = new ObservableCollection<Servizi.Model.Pacchetti>();
			if (strutturacorrente != null && strutturacorrente.IdAzienda != null)
			{
				using (LibreriaDBContext DBContext = new LibreriaDBContext())
				{
					var result = DBContext.pacchetti.Include("pacchettiaddebiti").Include("pacchettiaddebiti.articoli").Include("pacchettiaddebiti.reparti").Where(x => x.IdAziende == strutturacorrente.IdAzienda);
					foreach (Libreria.Model.pacchetti record in result)
					{
						Servizi.Model.Pacchetti TPacchetti = new Servizi.Model.Pacchetti();
						Libreria.GestioneDB.CopiaProprieta(record, TPacchetti);
						LListapacchetti.Add(TPacchetti);
						// ListaAddebiti is set after the package copy, so each package's charges
						// come only from the loop below.
						TPacchetti.ListaAddebiti = new ObservableCollection<Pacchettiaddebiti>();
						foreach (Libreria.Model.pacchettiaddebiti record2 in record.pacchettiaddebiti)
						{
							Servizi.Model.Pacchettiaddebiti TPacchettiaddebiti = new Servizi.Model.Pacchettiaddebiti();
							Libreria.GestioneDB.CopiaProprieta(record2, TPacchettiaddebiti);
							TPacchettiaddebiti.Servizio = new Servizi.Model.Servizi();
							Libreria.GestioneDB.CopiaProprieta(record2.articoli, TPacchettiaddebiti.Servizio);
							TPacchettiaddebiti.Reparto = new Servizi.Model.Reparti();
							Libreria.GestioneDB.CopiaProprieta(record2.reparti, TPacchettiaddebiti.Reparto);
							TPacchetti.ListaAddebiti.Add(TPacchettiaddebiti);
						}
					}
				}
			}
			ObservableCollection<Servizi.Model.Pacchetti> GlobalListaPacchetti = LListapacchetti;
			return GlobalListaPacchetti;
		}

		/// <summary>
		/// Inserts the package when itemdarec.Id is 0 and otherwise updates the row found by Id. In
		/// both cases the saved Id is copied back to the model.
		/// </summary>
		internal void AggiornaPacchetto(Servizi.Model.Pacchetti itemdarec)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.pacchetti record = DBContext.pacchetti.FirstOrDefault(z => z.Id == itemdarec.Id);
				if (record == null)
					record = new pacchetti();
				Libreria.GestioneDB.CopiaProprieta(itemdarec, record);
				if (itemdarec.Id == 0)
					DBContext.pacchetti.Add(record);
				DBContext.SaveChanges();
				itemdarec.Id = record.Id;
			}
		}

		/// <summary>
		/// Removes every charge of the package before the package itself, and both take effect in
		/// one SaveChanges. Nothing happens when the Id is not found.
		/// </summary>
		internal void CancellaPacchetto(Servizi.Model.Pacchetti itemdacanc)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.pacchetti record = DBContext.pacchetti.FirstOrDefault(z => z.Id == itemdacanc.Id);
				if (record != null)
				{
					while (record.pacchettiaddebiti.Count() != 0)
					{
						DBContext.Remove(record.pacchettiaddebiti.First());
					}
					DBContext.pacchetti.Remove(record);
					DBContext.SaveChanges();
				}
			}
		}

		/// <summary>
		/// Same insert-or-update rule as AggiornaPacchetto: a new charge is added only when
		/// itemdarec.Id is 0, and the saved Id is written back.
		/// </summary>
		internal void AggiornaPacchettoAddebito(Servizi.Model.Pacchettiaddebiti itemdarec)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.pacchettiaddebiti record = DBContext.pacchettiaddebiti.FirstOrDefault(z => z.Id == itemdarec.Id);
				if (record == null)
					record = new pacchettiaddebiti();
				Libreria.GestioneDB.CopiaProprieta(itemdarec, record);
				if (itemdarec.Id == 0)
					DBContext.pacchettiaddebiti.Add(record);
				DBContext.SaveChanges();
				itemdarec.Id = record.Id;
			}
		}

		/// <summary>
		/// Deletes one charge by Id and does nothing when it is already gone.
		/// </summary>
		internal void CancellaPacchettoAddebito(Servizi.Model.Pacchettiaddebiti itemdacanc)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.pacchettiaddebiti record = DBContext.pacchettiaddebiti.FirstOrDefault(z => z.Id == itemdacanc.Id);
				if (record != null)
				{
					DBContext.pacchettiaddebiti.Remove(record);
					DBContext.SaveChanges();
				}
			}
		}

		/// <summary>
		/// Returns the departments a package charge may use for a service. A type "A" service gets
		/// the single department found with TipoProduzione 1. Any other service gets the
		/// departments of its price rows in this facility. An unknown service gives an empty list.
		/// </summary>
		internal ObservableCollection<Servizi.Model.Reparti> CaricaRepartiPacchettoAddebito(int idservizio, int idstruttura)
		{
			ObservableCollection<Servizi.Model.Reparti> LListaRepartiPacchettoAdd = new ObservableCollection<Servizi.Model.Reparti>();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				var repartoferiae = DBContext.reparti.FirstOrDefault(x => x.TipoProduzione == 1); //temporaneamente hardcoded usandolo anche come casuale
				var result = DBContext.articoli.Include("servizireparti").Include("servizireparti.reparti").FirstOrDefault(c => c.Id == idservizio);
				if (result != null)
				{
					if (result.htlTipoServizio == "A")
					{
						Servizi.Model.Reparti TReparti = new Servizi.Model.Reparti();
						TReparti.Id = repartoferiae.Id;
						TReparti.Descrizione = repartoferiae.Descrizione;
						LListaRepartiPacchettoAdd.Add(TReparti);
					}
					else
						foreach (Libreria.Model.servizireparti z in result.servizireparti.Where(z => z.IdStrutturaRicettiva == idstruttura))
						{
							Servizi.Model.Reparti TReparti = new Servizi.Model.Reparti();
							TReparti.Id = z.reparti.Id;
							TReparti.Descrizione = z.reparti.Descrizione;
							LListaRepartiPacchettoAdd.Add(TReparti);
						}
				}
			}
			return (LListaRepartiPacchettoAdd); ;
		}

		/// <summary>
		/// Copies price rows from the source facility to the current one. A source article of the
		/// same company is used as it is. An article of another company is matched by Codice among
		/// the current company's articles, and rows with no match are skipped. Example: code
		/// "COLAZ" from another company maps to the current company's "COLAZ" article. Its row for
		/// department 3 then updates, or creates, the current facility's row for that article and
		/// department 3.
		/// </summary>
		internal void ImportaAltraStruttura(int idstrutturaorigine, int idstrutturacorrente)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.strutturericettive strutturacorrente = DBContext.strutturericettive.FirstOrDefault(x => x.Id == idstrutturacorrente);
				// The current company's articles are read once, so matching by Codice does not
				// query the database for each source row.
				IList<Libreria.Model.articoli> LArticoli = DBContext.articoli.Where(x => x.IdAziende == strutturacorrente.IdAzienda).ToList();
				IList<Libreria.Model.servizireparti> servizirepartistrutturacorrente = DBContext.servizireparti.Where(x => x.IdStrutturaRicettiva == idstrutturacorrente).ToList();
				var servizirepartistrutturaorigine = DBContext.servizireparti.Where(Tsr => Tsr.IdStrutturaRicettiva == idstrutturaorigine).Select(Tsr => new
				{
					prezzo = Tsr,
					articolo = Tsr.articoli
				}).ToList();
				foreach (var item in servizirepartistrutturaorigine)
				{
					int idarticolo = 0;
					// Articles shared by both facilities' company keep their Id, so no Codice
					// lookup is needed for them.
					if (item.articolo.IdAziende == strutturacorrente.IdAzienda)
					{
						idarticolo = item.articolo.Id;
					}
					else
					{
						Libreria.Model.articoli acorrente = LArticoli.FirstOrDefault(x => x.Codice == item.articolo.Codice);
						if (acorrente != null)
							idarticolo = acorrente.Id;
					}
					if (idarticolo != 0)
					{
						Libreria.Model.servizireparti record = servizirepartistrutturacorrente.FirstOrDefault(x => x.IdStrutturaRicettiva == idstrutturacorrente && x.IdServizio == idarticolo && x.IdReparto == item.prezzo.IdReparto);
						if (record == null)
						{
							record = new servizireparti()
							{
								IdStrutturaRicettiva = idstrutturacorrente,
								IdReparto = item.prezzo.IdReparto,
								IdServizio = idarticolo,
							};
							DBContext.servizireparti.Add(record);
						}
						// All five prices are copied, both to rows found and to rows just created.
						record.Prezzo = item.prezzo.Prezzo;
						record.Prezzo1 = item.prezzo.Prezzo1;
						record.Prezzo2 = item.prezzo.Prezzo2;
						record.Prezzo3 = item.prezzo.Prezzo3;
						record.Prezzo4 = item.prezzo.Prezzo4;
						// Each row is saved on its own, so an error partway through leaves the
						// rows saved before it in place.
						DBContext.SaveChanges();
					}
				}
			}
		}

		/// <summary>
		/// Returns the annotations of Tipo "PA" only, sorted by Descrizione in the database.
		/// </summary>
		public ObservableCollection<Annotazioni> GetCaricaAnnotazioni()
		{
			ObservableCollection<Annotazioni> LAnnotazioni = new ObservableCollection<Annotazioni>();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				var result = DBContext.annotazioni.Where(z => z.Tipo == "PA").OrderBy(z => z.Descrizione);
				foreach (Libreria.Model.annotazioni record in result)
				{
					Servizi.Model.Annotazioni TAnnotazioni = new Annotazioni();
					Libreria.GestioneDB.CopiaProprieta(record, TAnnotazioni);
					LAnnotazioni.Add(TAnnotazioni);
				}
			}
			ObservableCollection<Servizi.Model.Annotazioni> GlobalListaAnnotazioni = LAnnotazioni;
			return GlobalListaAnnotazioni;
		}

		/// <summary>
		/// Loads the annotation links of one service. The linked annotation is included so that its
		/// description can fill DescrizioneAnnotazione.
		/// </summary>
		public ObservableCollection<Articoliannotazioni> GetCaricaArticoliAnnotazioni(int idservizio)
		{
			ObservableCollection<Articoliannotazioni> LArticoliAnnotazioni = new ObservableCollection<Articoliannotazioni>();
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				var result = DBContext.articoliannotazioni.Include("annotazioni").Where(z => z.IdArticoli == idservizio);
				foreach (Libreria.Model.articoliannotazioni record in result)
				{
					Servizi.Model.Articoliannotazioni TAnnotazioni = new Articoliannotazioni();
					Libreria.GestioneDB.CopiaProprieta(record, TAnnotazioni);
					TAnnotazioni.DescrizioneAnnotazione = record.annotazioni.Descrizione;
					LArticoliAnnotazioni.Add(TAnnotazioni);
				}
			}
			ObservableCollection<Servizi.Model.Articoliannotazioni> GlobalListaArticoliAnnotazioni = LArticoliAnnotazioni;
			return GlobalListaArticoliAnnotazioni;
		}

		/// <summary>
		/// Always inserts a new link from IdArticoli and IdAnnotazioni and never updates an
		/// existing one. The generated Id is not copied back to record.
		/// </summary>
		internal void AggiornaArticoliAnnotazioni(Articoliannotazioni record)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.articoliannotazioni record2 = new Libreria.Model.articoliannotazioni();
				record2.IdArticoli = record.IdArticoli;
				record2.IdAnnotazioni = record.IdAnnotazioni;
				DBContext.articoliannotazioni.Add(record2);
				DBContext.SaveChanges();
			}
		}
		/// <summary>
		/// Deletes a link by its own Id and does nothing when the link is already gone.
		/// </summary>
		internal void CancellaArticoliAnnotazioni(Articoliannotazioni record)
		{
			using (LibreriaDBContext DBContext = new LibreriaDBContext())
			{
				Libreria.Model.articoliannotazioni TAnnotazioni = DBContext.articoliannotazioni.FirstOrDefault(z => z.Id == record.Id);
				if (TAnnotazioni != null)
				{
					DBContext.articoliannotazioni.Remove(TAnnotazioni);
					DBContext.SaveChanges();
				}
			}
		}
	}
}
