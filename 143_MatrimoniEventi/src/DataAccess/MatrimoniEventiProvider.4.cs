/*
 * Reads and changes event data for deposits, charges, services and payment types. Each method
 * opens its own LibreriaDBContext and disposes it before returning, so the methods share no state.
 * Reads map database entities into model objects held in ObservableCollection instances. Writes go
 * through GestioneDB.Salvadati. CaricaDatiStampa loads one deposit's cash record and fills three
 * collections supplied by the caller, calling GetTipiIncasso to resolve each payment's type.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using MatrimoniEventi.Model;

namespace MatrimoniEventi.DataAccess
{
    public partial class MatrimoniEventiProvider
    {
        /// <summary>
        /// This unlinks the deposit from bridator event without deleting any row; the deposit and bridator
        /// cash record stay in the database.
        /// </summary>
        public void CancellaAcconto(MatrimoniAcconti acconto)
        {
            using (LibreriaDBContext db = new())
            {
                // If no deposit row has this Id, the method returns without saving anything.
                cassaacconti? accon = db.cassaacconti.FirstOrDefault(x => x.Id == acconto.Id);
                if (accon is null) return;
                accon.IdEvento = null;
                // The linked cash row is cleared too, so neither row still points at the event. If
                // that cash row is absent, only the deposit is unlinked.
                cassa? cassa = db.cassa.FirstOrDefault(x => x.Id == accon.IdCassa);
                if (cassa != null)
                    cassa.IdEvento = null;
                // A single save commits both IdEvento changes together.
                GestioneDB.Salvadati(db);
            }
        }

        public ObservableCollection<Matrimoniaddebiti> GetAddebiti(int idEvento)
        {
            using (LibreriaDBContext db = new())
            {
                // The join is inner, so a charge whose IdServizio matches no article is left out
                // of the result. The article supplies the Addebito text and CodiceIva.
                var leTypes = from items in db.matrimoniaddebiti
                              join articoli in db.articoli on items.IdServizio equals articoli.Id
                              where items.IdEvento == idEvento
                              select new
                              {
                                  items.Id,
                                  items.IdEvento,
                                  items.IdServizio,
                                  Addebito = articoli.Descrizione,
                                  items.DataFine,
                                  items.DataInizio,
                                  items.Quantita,
                                  items.Valore,
                                  articoli.CodiceIva
                              };
                // The ObservableCollection constructor enumerates the query at once, while the
                // context is still open. A deferred query would instead run after the using block
                // had disposed the context.
                return new ObservableCollection<Matrimoniaddebiti>(leTypes.Select(
                    x => new Matrimoniaddebiti
                    {
                        Id = x.Id,
                        IdEvento = x.IdEvento,
                        IdServizio = x.IdServizio,
                        Addebito = x.Addebito,
                        DataFine = x.DataFine,
                        DataInizio = x.DataInizio,
                        Quantita = x.Quantita,
                        Valore = x.Valore,
                        CodiceIva = x.CodiceIva
                    }
                    ));
            }
        }

        internal ObservableCollection<Tipiincassi> GetTipiIncasso()
        {
            ObservableCollection<Tipiincassi> lstTipiTipiincassi = new ObservableCollection<Tipiincassi>();
            lstTipiTipiincassi.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.tipiincassi tipiincassi in db.tipiincassi)
                {
                    Tipiincassi tipiincassiTemp = new Tipiincassi();
                    // Id is assigned explicitly after the property copy, so it always matches the
                    // source row.
                    GestioneDB.CopiaProprieta(tipiincassi, tipiincassiTemp);
                    tipiincassiTemp.Id = tipiincassi.Id;
                    lstTipiTipiincassi.Add(tipiincassiTemp);
                }
            }
            return lstTipiTipiincassi;
        }

        public ObservableCollection<Servizi> GetServizi()
        {
            using (LibreriaDBContext db = new())
            {
                // Every article is returned, with no filter. Valore is null for each one, so
                // callers must fill it in themselves.
                var listServizi = from articoli in db.articoli
                                  select new
                                  {
                                      articoli.Id,
                                      articoli.Descrizione,
                                      Valore = (decimal?)null
                                  };
                return new ObservableCollection<Servizi>(
                        listServizi.Select(
                            x => new Servizi
                            {
                                Id = x.Id,
                                Descrizione = x.Descrizione,
                                Valore = x.Valore
                            }
                        )
                    );
            }
        }

        internal void CancellaAddebito(Matrimoniaddebiti addebitoCorrente)
        {
            using (LibreriaDBContext db = new())
            {
                // A missing charge makes the method return without saving.
                matrimoniaddebiti? accon = db.matrimoniaddebiti.FirstOrDefault(x => x.Id == addebitoCorrente.Id);
                if (accon is null) return;
                // The charge row is deleted outright, unlike CancellaAcconto, which only clears
                // links.
                db.Remove(accon);
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Results are appended to the caller's collections without clearing them. Calling twice
        /// with the same collections therefore duplicates every entry.
        /// </summary>
        public void CaricaDatiStampa(int idacconto, ObservableCollection<Cassadettaglio> dettagli, ObservableCollection<Cassaincassi> incassi, ObservableCollection<Cassaiva> iva)
        {
            using (LibreriaDBContext db = new())
            {
                // First() throws when no deposit has this id or bridator cash record is missing,
                // because the join is inner; callers must pass an existing deposit.
                var prendiGliIncassi = (from cassacconti in db.cassaacconti
                                        join cassa in db.cassa on cassacconti.IdCassa equals cassa.Id
                                        where cassacconti.Id == idacconto
                                        select new { cassacconti, cassa, cassa.cassaincassi, cassa.cassadettaglio, cassa.cassaiva }
                                       ).First();

                // The payments, details and VAT collections come from the cash row's navigation
                // properties through the projection. Each one is skipped when null.
                if(prendiGliIncassi.cassaincassi != null)
                foreach(var tipicassa in prendiGliIncassi.cassaincassi) {
                        Cassaincassi incasso = new()
                        {
                            Id = tipicassa.Id,
                            IdCassa = tipicassa.IdCassa,
                            IdTipoIncasso = tipicassa.IdTipoIncasso,
                            Valore = tipicassa.Valore
                        };
                        // GetTipiIncasso opens another context and reloads all payment types on
                        // every iteration; for example, three payments mean three full reads.
                        // TipoIncasso stays null when no type has a matching Id.
                        incasso.TipoIncasso = GetTipiIncasso().FirstOrDefault(x => x.Id == incasso.IdTipoIncasso);
                        incassi.Add(incasso);
                    }

                if(prendiGliIncassi.cassadettaglio != null) 
                foreach (var tipicassa in prendiGliIncassi.cassadettaglio)
                {
                    Cassadettaglio incasso = new();
                    // Details are copied property by property through GestioneDB.CopiaProprieta,
                    // unlike payments, whose fields are set by hand.
                    GestioneDB.CopiaProprieta(tipicassa, incasso);
                    dettagli.Add(incasso);
                    }
                if (prendiGliIncassi.cassaiva != null)
                foreach (var tipicassa in prendiGliIncassi.cassaiva)
                {
                    Cassaiva incasso = new();
                    // VAT rows use the same property copy and keep the order of the cash row's
                    // collection.
                    GestioneDB.CopiaProprieta(tipicassa, incasso);
                    iva.Add(incasso);
                }
            }
        }
    }
}
