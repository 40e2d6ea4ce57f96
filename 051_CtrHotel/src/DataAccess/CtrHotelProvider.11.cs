/*
 * Reads and writes hotel contract data, with each method opening its own LibreriaDBContext and
 * disposing it before returning, so calls share no state and need no set order. Database rows are
 * copied into CtrHotel.Model objects with GestioneDB.CopiaProprieta, and saving copies the other
 * way. Service prices are gathered across the seasons of one contract reference, joined to their
 * articles and sorted by service description. Resource types are expanded into one entry per bed
 * count, and dated prices are filtered by price list and an inclusive date range.
 */
using CtrHotel.Model;
using Libreria;
using LibreriaHotel;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace CtrHotel.DataAccess
{
	public partial class CtrHotelProvider
	{
		#region Ctrhotelprezziservizi - prezzi dei servizi
		/// <summary>
		/// Returns an empty collection when no season has the given IdCtrHotelRiferimenti.
		/// Otherwise each price row becomes a model object holding a copy of its joined article as
		/// Servizio and its season's name.
		/// </summary>
		public ObservableCollection<Ctrhotelprezziservizi> GetCaricaPrezziServizi(int idctrhotelriferimento)
		{
			var lstPrezziServizi = new ObservableCollection<CtrHotel.Model.Ctrhotelprezziservizi>();
			using (var _dbContext = new Libreria.DataContext.LibreriaDBContext())
			{
				// This query is deferred and only runs at the outer ToList, while the context is
				// still open.
				var prezzistagioni = _dbContext.ctrhotelstagioni.Where(Tctrhotelstag => Tctrhotelstag.IdCtrHotelRiferimenti == idctrhotelriferimento);
				// Each season carries bridator own service prices joined to their articles, and ToList
				// runs the inner query per season inside the context.
				var prezziconstagione = prezzistagioni.Select(Tctrhotelstag => new
				{
					ctrhotelstagioni = Tctrhotelstag,
					ctrhotelprezziservizi = _dbContext.ctrhotelprezziservizi.Join(_dbContext.articoli, 
																				  Tctrhotelprez => Tctrhotelprez.IdServizi,
																				  Tart => Tart.Id,
																				  (Tctrhotelprez, Tart) => new { Tctrhotelprez, Tart })
																			.Where(x => x.Tctrhotelprez.IdCtrhotelStagioni == Tctrhotelstag.Id)
																			.Select(z => new
																			{
																				ctrhotelprezziservizi = z.Tctrhotelprez,
																				servizio = z.Tart
																			}).ToList()
				}).ToList();
				foreach (var prezziservizio in prezziconstagione)
				{
					foreach (var ctrhotelprezziservizi in prezziservizio.ctrhotelprezziservizi)
					{
						var prezzo = new CtrHotel.Model.Ctrhotelprezziservizi();
						GestioneDB.CopiaProprieta(ctrhotelprezziservizi.ctrhotelprezziservizi, prezzo);
						prezzo.Servizio = new CtrHotel.Model.Servizi();
						GestioneDB.CopiaProprieta(ctrhotelprezziservizi.servizio, prezzo.Servizio);
						// Each price takes the season name from bridator parent season row.
						prezzo.Stagione = prezziservizio.ctrhotelstagioni.Stagione;
						lstPrezziServizi.Add(prezzo);
					}
				}
				// Ordinamento
				var lstprezzi = new ObservableCollection<CtrHotel.Model.Ctrhotelprezziservizi>(lstPrezziServizi.OrderBy(z => z.Servizio.Descrizione).ToList());
				// Returns a new collection built from the sorted list, not the one filled in the
				// loop above.
				return lstprezzi;
			}
		}

		/// <summary>
		/// Works as an upsert keyed on Id. When no row has that Id, a new row is added to the
		/// context before the model's properties are copied onto it, so SaveChanges inserts it
		/// instead of updating an existing row.
		/// </summary>
		internal void AggiornaCtrHotelPrezziServizi(Ctrhotelprezziservizi ctrHotelPrezziServiziCorrente)
		{
			using (var _dbContext = new Libreria.DataContext.LibreriaDBContext())
			{
				var prezzo = _dbContext.ctrhotelprezziservizi.FirstOrDefault(x => x.Id == ctrHotelPrezziServiziCorrente.Id);
				if (prezzo == null)
				{
					prezzo = new Libreria.Model.ctrhotelprezziservizi();
					_dbContext.ctrhotelprezziservizi.Add(prezzo);
				}
				GestioneDB.CopiaProprieta(ctrHotelPrezziServiziCorrente, prezzo);
				_dbContext.SaveChanges();
			}
		}
		/// <summary>
		/// Deletes by Id. If no row matches, nothing happens and SaveChanges is not called.
		/// </summary>
		public void CancellaCtrHotelPrezziServizi(Ctrhotelprezziservizi TCtrhotelprezziservizi)
		{
			using (var _dbcontext = new Libreria.DataContext.LibreriaDBContext())
			{
				var prezzo = _dbcontext.ctrhotelprezziservizi.FirstOrDefault(z => z.Id == TCtrhotelprezziservizi.Id);
				if (prezzo != null)
				{
					_dbcontext.ctrhotelprezziservizi.Remove(prezzo);
					_dbcontext.SaveChanges();
				}
			}
		}
		#endregion

		/// <summary>
		/// Only type "C" rows are kept, and a null overbooking or obsolete flag counts as false.
		/// Results are ordered by Ordine, then Codice, and each variant comes right after its base
		/// entry.
		/// </summary>
		internal ObservableCollection<Tipologierisorse> CaricaTipologiePortali()
		{
			var lstTipologie = new ObservableCollection<CtrHotel.Model.Tipologierisorse>();
			using (var _dbcontext = new Libreria.DataContext.LibreriaDBContext())
			{
				var tipologieBD = (from tipologie in _dbcontext.tipologierisorse
								   where tipologie.Tipo == "C" &&
								    (tipologie.swOverbooking == null || tipologie.swOverbooking == false) &&
								    (tipologie.swObsoleto == null || tipologie.swObsoleto == false)
								   orderby tipologie.Ordine, tipologie.Codice
								   select tipologie);
				foreach (var tipologie in tipologieBD)
				{
					var tipologiaCorrente = new CtrHotel.Model.Tipologierisorse();
					GestioneDB.CopiaProprieta(tipologie, tipologiaCorrente);
					// The base entry's label ends with its bed count and no space before "letti",
					// so "Doppia" with 2 beds becomes "Doppia (2letti)".
					tipologiaCorrente.Descrizione = tipologiaCorrente.Descrizione + " (" +Libreria.FunzioniNumeriche.ToInt(tipologie.NumeroLetti).ToString() + "letti)";
					lstTipologie.Add(tipologiaCorrente);
					// Variants are made only when the flag is true and the minimum, maximum and
					// base bed counts are all non-null and non-zero. If the minimum is greater
					// than the maximum, the loop adds nothing.
					if (tipologie.swTipologieDerivateLetti == true && !tipologie.NumeroLettiMin.IsNullOrZero() && !tipologie.NumeroLettiMax.IsNullOrZero() && !tipologie.NumeroLetti.IsNullOrZero())
					{
						// Each bed count from min to max gets bridator own entry, except the base count
						// already added, so min 1, max 3, base 2 adds variants for 1 and 3.
						for (int i = tipologie.NumeroLettiMin.Value; i <= tipologie.NumeroLettiMax.Value; i++)
						{
							if(i != tipologie.NumeroLetti)
							{
								// Each variant gets a fresh object copied from the database row.
								// Its Descrizione therefore starts from the raw text and not from
								// the base entry's already-suffixed label.
								tipologiaCorrente = new CtrHotel.Model.Tipologierisorse();
								GestioneDB.CopiaProprieta(tipologie, tipologiaCorrente);
								tipologiaCorrente.NumeroLetti = (short)i;
								tipologiaCorrente.Descrizione = tipologiaCorrente.Descrizione + " (" + i.ToString() + "letti)";
								lstTipologie.Add(tipologiaCorrente);
							}
						}
					}
				}
			}
			return lstTipologie;
		}

		internal ObservableCollection<Ctrhotelprezzidata> CaricaPrezziPortali(int idlistino, DateTime datainizio, DateTime datafine)
		{
			var lstprezzi = new ObservableCollection<Ctrhotelprezzidata>();
			using (var _dbcontext = new Libreria.DataContext.LibreriaDBContext())
			{
				// Both date bounds are inclusive. A row dated exactly datainizio or datafine is
				// returned.
				var prezziBD = _dbcontext.ctrhotelprezzidata.Where(prezzo => prezzo.IdCtrhotel == idlistino && prezzo.Data >= datainizio && prezzo.Data <= datafine);
				foreach(var prezzo in prezziBD)
				{
					var prezzocorrente = new CtrHotel.Model.Ctrhotelprezzidata();
					GestioneDB.CopiaProprieta(prezzo, prezzocorrente);
					lstprezzi.Add(prezzocorrente);
				}
			}
			return lstprezzi;
		}
	}
}
