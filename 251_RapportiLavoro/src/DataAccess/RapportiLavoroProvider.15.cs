/*
 * Reads and writes data for one employment relationship. Each method opens its own short-lived
 * LibreriaDBContext, so no tracked entities are shared between calls. SincronizzaAttivita makes a
 * variant for each company activity mirror the current activity variant. The attendance methods
 * load and upsert a relationship's main working schedule, its dgpresenze row and its set of
 * alternative schedules. The lookup methods turn schedule codes, shifts and attendance codes into
 * Tabelle rows. Values move between entities and model objects through GestioneDB.CopiaProprieta,
 * and the upsert methods write the stored Id back into the caller's object after saving.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Media.Media3D;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
	{
		/// <summary>
		/// Creates or updates one variant per company activity that has an Id, copying its values
		/// from attivitacorrente, and saves all of them together after the loop. First throws if no
		/// relationship has attivitacorrente.IdRapportoLavoro.
		/// </summary>
		internal void SincronizzaAttivita(Rapportilavorovarianti attivitacorrente, ObservableCollection<AziendaAttivita> attivitaaziendali)
		{
			using LibreriaDBContext ctx = new();
			var rapportilavoro = ctx.rapportilavoro.First(x => x.Id == attivitacorrente.IdRapportoLavoro);
			foreach (var attivitaazienda in attivitaaziendali.Where(x => x.Id != null))
			{
				// The body runs only when the relationship already has a variant for the current
				// activity, because Last() below needs at least one to take the table links from.
				if (rapportilavoro.rapportilavorovarianti.Where(x => x.IdAziendeAttivita == attivitacorrente.IdAziendeAttivita).Count() != 0)
				{
					//id
					int? idapprendistato = null;
					int? idstruttura = null;
					int? idContrattiFerie = null;
					int? idContrattiPermessi = null;
					int? idContratto = null;
					int? idInail = null;
					int? idcentrocosto = null;
					int? idintegrazione = null;
					int? idlivello = null;
					int? idqualifica = null;

					var newvariante = rapportilavoro.rapportilavorovarianti.FirstOrDefault(x => x.IdAziendeAttivita == attivitaazienda.Id);
					if (newvariante == null)
					{
						// This activity has no variant yet, so its links come from the current
						// activity's variant with the latest DataInizio. The new entity is added
						// to the context so the final save inserts it.
						var variante = rapportilavoro.rapportilavorovarianti.Where(x => x.IdAziendeAttivita == attivitacorrente.IdAziendeAttivita).OrderBy(x => x.DataInizio).Last();
						//ricavo i codici presenti nella vecchia variante
						idapprendistato = variante.IdApprendistato;
						idstruttura = variante.IdStrutturaVoci;
						idContrattiFerie = variante.IdContrattiFerie;
						idContrattiPermessi = variante.IdContrattiPermessi;
						idContratto = variante.IdContratto;						
						idInail = variante.IdPosizioneInail;
						idcentrocosto = variante.IdCentroCosto;
						idintegrazione = variante.IdIntegrazione;
						idlivello = variante.IdLivello;
						idqualifica = variante.IdQualifica;

						//creo la variante
						newvariante = new Libreria.Model.rapportilavorovarianti() { IdRapportoLavoro = attivitacorrente.IdRapportoLavoro };
						ctx.Add(newvariante);
					}
					else
					{
						//ricavo i codici presenti nella vecchia variante
						idapprendistato = newvariante.IdApprendistato;
						idstruttura = newvariante.IdStrutturaVoci;
						idContrattiFerie = newvariante.IdContrattiFerie;
						idContrattiPermessi = newvariante.IdContrattiPermessi;
						idContratto = newvariante.IdContratto;
						idInail = newvariante.IdPosizioneInail;
						idcentrocosto = newvariante.IdCentroCosto;
						idintegrazione = newvariante.IdIntegrazione;
						idlivello = newvariante.IdLivello;
						idqualifica = newvariante.IdQualifica;
					}

					//copio le proprieta della vecchia variante
					GestioneDB.CopiaProprieta(attivitacorrente, newvariante);
					//assegno i codici salvati prima
					newvariante.IdApprendistato = idapprendistato;
					// CopiaProprieta has already copied the matching properties from
					// attivitacorrente, and the saved links are now put back. An existing variant
					// keeps its own contract, level and qualification, and a new one gets those of
					// the variant it was seeded from.
					newvariante.IdStrutturaVoci = idstruttura;
					newvariante.IdContrattiFerie = idContrattiFerie;
					newvariante.IdContrattiPermessi = idContrattiPermessi;
					// IdContratto and IdQualifica are not nullable on the entity; the cast throws
					// InvalidOperationException when the saved value is null.
					newvariante.IdContratto = (int)idContratto!;
					// The activity link comes from the loop item rather than the copy, so each
					// variant stays attached to its own activity.
					newvariante.IdAziendeAttivita = attivitaazienda.Id;
					newvariante.IdPosizioneInail = idInail;
					newvariante.IdCentroCosto = idcentrocosto;
					newvariante.IdIntegrazione = idintegrazione;
					newvariante.IdQualifica = (int)idqualifica!;

					newvariante.IdLivello = idlivello;
					newvariante.TipoRetribuzione = attivitacorrente.TipoRetribuzione.Codice;
					if (attivitacorrente.Contratto.Id != idContratto) newvariante.IdLivello = idlivello;
					if (attivitacorrente.GiornoRiposo != null) newvariante.GiornoRiposo = attivitacorrente.GiornoRiposo;
					// A DateTime.MinValue end date carried over by the copy is stored as null
					// instead.
					if (newvariante.DataFine == DateTime.MinValue) newvariante.DataFine = null;
				}
			}
			// One save covers every variant added or changed in the loop.
			GestioneDB.Salvadati(ctx);
		}

        /// <summary>
        /// Returns true when no cedolini row references the given variant Id, and false when at
        /// least one does.
        /// </summary>
        public bool VerificaPresenzaCedolini(int idrapportilavorovarianti)
        {
			bool risposta = true;
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				Libreria.Model.cedolini? ced = ctx.cedolini.Where(Tced => Tced.IdRapportoLavoroVarianti == idrapportilavorovarianti).FirstOrDefault();
				if (ced != null) risposta = false;
			}

			return risposta;
        }

        #region 'RapportiLavoroProvider

        /// <summary>
        /// Loads the relationship's gprapportilavoro row whose swTipoOrarioAlternativo is null,
        /// projected together with its gpcodiciorario so the schedule code can be filled in.
        /// Returns null when no such row exists.
        /// </summary>
        public Gprapportilavoro GetGPRapportoLavoro(int idrapportolavoro)
		{
			Gprapportilavoro? risposta = null;
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				var q = ctx.gprapportilavoro.Where(gprapportilavoro => gprapportilavoro.IdRapportiLavoro == idrapportolavoro && gprapportilavoro.swTipoOrarioAlternativo == null).Select(gprapportilavoro => new
				{
					gprapportilavoro,
					gprapportilavoro.gpcodiciorario
				}).FirstOrDefault();
				if(q != null)
				{
					risposta = new Gprapportilavoro();
					GestioneDB.CopiaProprieta(q.gprapportilavoro, risposta);
					if(q.gpcodiciorario != null) risposta.GPCodiciOrarioCodice = q.gpcodiciorario.Codice;
				}
			}
			return risposta;
		}

		public ObservableCollection<Tabelle> GetGPCodiciOrario()
		{
			ObservableCollection<Tabelle> ListaGPCodiciOrario = new();
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				foreach (var GPCodiciOrario in ctx.gpcodiciorario)
				{
					Tabelle ptmp = new Tabelle();
					ptmp.Id = GPCodiciOrario.Id;
					ptmp.Codice = GPCodiciOrario.Codice;
					// The hours are appended to the description, so description "X" with
					// OreLavorate 8 becomes "X (8)".
					ptmp.Descrizione = GPCodiciOrario.Descrizione + " (" + GPCodiciOrario.OreLavorate.ToString() + ")";
					ListaGPCodiciOrario.Add(ptmp);
				}
			}
			// Sorting by length first and then by text orders numeric codes naturally: "2", "10",
			// "11" instead of "10", "11", "2".
			ObservableCollection<Tabelle> risposta = new ObservableCollection<Tabelle>(ListaGPCodiciOrario.OrderBy(z => z.Codice.Length).ThenBy(z => z.Codice));
			return risposta;
		}

		public ObservableCollection<Tabelle> GetGPturni()
		{
			ObservableCollection<Tabelle> ListaTurni = new();
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// Only shifts with no IdGPTurni value are listed, in the order the query returns
				// them.
				foreach (var gpTurno in ctx.gpturni.Where(z => z.IdGPTurni == null))
				{
					Tabelle ptmp = new();
					ptmp.Id = gpTurno.Id;
					ptmp.Codice = gpTurno.Codice;
					ptmp.Descrizione = gpTurno.Descrizione;
					ListaTurni.Add(ptmp);
				}
			}
			return ListaTurni;
		}

		/// <summary>
		/// Upserts by Id. When no row matches, for instance Id 0 on a new object, a new entity is
		/// added. After SaveChanges the generated Id is copied back, so a later call updates that
		/// same row.
		/// </summary>
		public void AggiornaRapportoLavoroPresenze(Gprapportilavoro TGPRapportilavoro)
		{
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				var q = ctx.gprapportilavoro.FirstOrDefault(z => z.Id == TGPRapportilavoro.Id);
				if (q == null)
				{
					q = new Libreria.Model.gprapportilavoro();
					ctx.Add(q);
				}
				GestioneDB.CopiaProprieta(TGPRapportilavoro, q);
				ctx.SaveChanges();
				TGPRapportilavoro.Id = q.Id;
			}
			return;

		}

		/// <summary>
		/// Maps every presenzecodici row to a Tabelle row, unsorted.
		/// </summary>
		public ObservableCollection<Tabelle> GetGPListaPresenzecodici()
		{
			ObservableCollection<Tabelle> ListaPresenze = new();
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				foreach (var presenze in ctx.presenzecodici)
				{
					Tabelle ptmp = new Tabelle();
					ptmp.Id = presenze.Id;
					ptmp.Codice = presenze.Codice;
					ptmp.Descrizione = presenze.Descrizione;
					ListaPresenze.Add(ptmp);
				}
			}
			return ListaPresenze;
		}

		/// <summary>
		/// Returns a copy of the first dgpresenze row of the relationship, or null when there is
		/// none.
		/// </summary>
		public Dgpresenze GetDGPresenze(int idrapportolavoro)
		{
			Dgpresenze? risposta = null;
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				var q = ctx.dgpresenze.FirstOrDefault(z => z.IdRapportiLavoro == idrapportolavoro);
				if (q != null)
				{
					risposta = new Dgpresenze();
					GestioneDB.CopiaProprieta(q, risposta);
				}
			}
			return risposta;
		}

		/// <summary>
		/// The lookup uses IdRapportiLavoro, not Id, so each relationship has at most one row
		/// updated. The caller's Id is then overwritten with the stored row's Id.
		/// </summary>
		public void AggiornaRapportoLavoroPresenzePresenze(Dgpresenze TDgpresenze)
		{
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				var q = ctx.dgpresenze.FirstOrDefault(z => z.IdRapportiLavoro == TDgpresenze.IdRapportiLavoro);
				if (q == null)
				{
					q = new Libreria.Model.dgpresenze();
					ctx.Add(q);
				}
				GestioneDB.CopiaProprieta(TDgpresenze, q);
				ctx.SaveChanges();
				TDgpresenze.Id = q.Id;
			}
			return;
		}

		public ObservableCollection<Gprapportilavoro> GetGPOrariAlternativi(int idrapportolavoro)
		{
			ObservableCollection<Gprapportilavoro> ListaGPOrariAlternativi = new();
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// Alternative schedules are the rows with swTipoOrarioAlternativo set to true; the
				// main schedule, where it is null, is left out.
				var querygporarialternativi = ctx.gprapportilavoro.Where(gprapportilavoro => gprapportilavoro.IdRapportiLavoro == idrapportolavoro && gprapportilavoro.swTipoOrarioAlternativo == true).Select(gprapportilavoro => new
				{
					gprapportilavoro,
					gprapportilavoro.gpcodiciorario
				});
				foreach (var gporarioalternativo in querygporarialternativi)
				{
					Gprapportilavoro ptmp = new Gprapportilavoro();
					GestioneDB.CopiaProprieta(gporarioalternativo.gprapportilavoro, ptmp);
					ptmp.GPCodiciOrarioCodice = gporarioalternativo.gpcodiciorario.Codice;
					ListaGPOrariAlternativi.Add(ptmp);
				}
			}
			// Uses the same length-then-text order as GetGPCodiciOrario, applied to the schedule
			// code.
			ObservableCollection<Gprapportilavoro> risposta = new ObservableCollection<Gprapportilavoro>(ListaGPOrariAlternativi.OrderBy(z => z.GPCodiciOrarioCodice.Length).ThenBy(z => z.GPCodiciOrarioCodice));
			return risposta;
		}

		/// <summary>
		/// Replaces the whole set of alternative schedules. Existing rows are removed, and one row
		/// is inserted per list item carrying only its IdGPCodiciOrario. A single SaveChanges
		/// applies both steps. An empty list removes them all, and the Ids of the items are not
		/// updated.
		/// </summary>
		public void AggiornaRapportoLavoroPresenzeOrari(ObservableCollection<Gprapportilavoro> listagporarialternativi, int idrapportolavoro)
		{
			ObservableCollection<Gprapportilavoro> ListaNuovigporarialternativi = new();
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				foreach (var orariorimosso in ctx.gprapportilavoro.Where(z => z.IdRapportiLavoro == idrapportolavoro && z.swTipoOrarioAlternativo == true))
				{
					ctx.Remove(orariorimosso);
				}
				foreach (var orario in listagporarialternativi)
				{
					var nuovoorario = new Libreria.Model.gprapportilavoro();
					nuovoorario.IdRapportiLavoro = idrapportolavoro;
					nuovoorario.IdGPCodiciOrario = orario.IdGPCodiciOrario;
					nuovoorario.swTipoOrarioAlternativo = true;
					ctx.Add(nuovoorario);
				}
				ctx.SaveChanges();
			}
		}

		/// <summary>
		/// Looks up the company's anagrafica row, takes its ComuneLegale code and returns the
		/// Descrizione of the ListaComuni entry with that CodiceCatastale. A null or empty code is
		/// returned unchanged.
		/// </summary>
		public string GetResidenzaAzienda(int idazienda)
		{
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				var query = ctx.aziende.Join(ctx.anagrafica, Taziende => Taziende.IdAnagrafica, Tanag => Tanag.Id, (Taziende, Tanag) => new { Taziende, Tanag });
				string? residenza = query.Where(z => z.Taziende.Id == idazienda).Select(z => z.Tanag.ComuneLegale)!.FirstOrDefault();

				// If the code is not in ListaComuni, FirstOrDefault yields null and reading
				// Descrizione throws.
				if (!string.IsNullOrEmpty(residenza)) residenza = RicercaComuneProvider.ListaComuni.Where(x => x.CodiceCatastale == residenza).FirstOrDefault()!.Descrizione;

				return residenza;
			}
		}

        #endregion
    }
}
