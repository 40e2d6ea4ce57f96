/*
 * Reads service requests from the database into list rows and changes a request's state, each call
 * opening and disposing its own LibreriaDBContext. GetRichieste adds optional filters to one query
 * and runs it once. It then maps each entity to an InfoRichiesta, taking the booking description
 * from the linked component or, failing that, from the voucher.
 */
using Libreria;
using RichiestaServiziApp.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;

namespace RichiestaServiziApp.DataAccess
{
    public class RichiestaServiziAppProvider
	{
		public ObservableCollection<InfoRichiesta> GetRichieste(DateTime? dallaDataFiltro, DateTime? allaDataFiltro, Stato statoFiltro)
		{
			var result = new ObservableCollection<InfoRichiesta>();
			using (LibreriaDBContext context = new LibreriaDBContext())
			{
				// The query is deferred: each Where below adds an AND condition and nothing runs
				// until ToList, so with all three filters null every request comes back.
				var richieste = context.richiestaserviziapp
					.Select(richieste => richieste);

				if (dallaDataFiltro != null)
				{
					// Both date bounds are inclusive, since the tests are >= and <=.
					richieste = richieste.Where(x => x.DataRichiesta >= dallaDataFiltro);
				}
				if (allaDataFiltro != null)
				{
					richieste = richieste.Where(x => x.DataRichiesta <= allaDataFiltro);
				}
				if (statoFiltro != null)
				{
					richieste = richieste.Where(x => x.StatoRichiesta == statoFiltro.Id);
				}

				foreach (var item in richieste.ToList())
				{
					InfoRichiesta r = new InfoRichiesta();
					r.IdRichiesta = item.IdRichiesta;
					r.TestoRichiesta = item.TestoRichiesta;
					r.Stato = item.StatoRichiesta;
					r.DataRichiesta = item.DataRichiesta;
					r.DataPrenotazione = item.DataPrenotazione;
					// A request linked to a booking component gets its booking and room code
					// through navigation properties. Otherwise a non-empty voucher triggers a
					// separate lookup for that row. With neither, Prenotazione and Camera stay
					// null.
					if(item.prenotazionicomponenti != null)
					{
						r.Prenotazione = item.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Descrizione;

						r.Camera = item.prenotazionicomponenti.prenotazionicomponentirisorse.First().prenotazionirisorse.risorse.Codice;
						
					}
					else if(!string.IsNullOrEmpty(item.Voucher))
                    {
						var prenotazione = context.prenotazioni.FirstOrDefault(x => x.Voucher == item.Voucher);
						if(prenotazione != null)
							r.Prenotazione = prenotazione.Descrizione;
                    }

					result.Add(r);
				}

				return result;
			}
		}

        public void CambiaStatoRiciesta(int idrichiesta, int stato)
        {
			using (LibreriaDBContext context = new LibreriaDBContext())
			{ 
				// If no request has this id, nothing is changed, but the save below still runs.
				var richiesta = context.richiestaserviziapp.FirstOrDefault(x => x.IdRichiesta == idrichiesta);
				if(richiesta != null)
					richiesta.StatoRichiesta = stato;

				GestioneDB.Salvadati(context);
			}
		}
    }
}
