/*
 * Each method opens its own LibreriaDBContext and disposes it before returning, so no entity
 * tracked by one call carries over to the next. Reads use AsNoTracking and hand back model objects
 * produced by GestioneDB.CopiaProprieta, not the context's own entities. A tier points to its rule
 * through IdScontiMagazzino, so a new rule is saved with AggiornaSconto first: only then does the
 * caller's object hold the Id its tiers need. CancellaSconto marks the tiers before the rule and
 * saves both together. Every write reports success as the bool that GestioneDB.Salvadati returns.
 */
using System.Collections.ObjectModel;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using ScontiFornitore.Model;

namespace ScontiFornitore.DataAccess
{
    /// <summary>
    /// Reads and writes the supplier discount rules (scontimagazzino with IdFornitore) of the
    /// current company, their quantity tiers (scontimagazzinosconti) and the lookups of the rule.
    /// </summary>
    public class ScontiFornitoreProvider
    {
        /// <summary>
        /// The rules of one supplier, each with its names for the list and the report and its
        /// tiers by quantity.
        /// </summary>
        public ObservableCollection<Scontimagazzino> GetScontiFornitore(int idfornitore)
        {
            ObservableCollection<Scontimagazzino> lista = new ObservableCollection<Scontimagazzino>();
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The filter keeps only the rules of this supplier in the current company. The
                // names come from the navigation properties, and each rule's tiers arrive already
                // sorted by QuantitaScaglione.
                var righe = dc.scontimagazzino.AsNoTracking()
                    .Where(x => x.IdFornitore == idfornitore && x.IdAzienda == InfoGlobali.IdAziendaCorrente)
                    .Select(x => new
                    {
                        Sconto = x,
                        Fornitore = x.clifor.anagrafica.RagionprineVane,
                        Produttore = x.produttori.Descrizione,
                        CategoriaSconto = x.categoriasconto.Descrizione,
                        UnitaMisura = x.unitamisure.Codice,
                        Dettaglio = x.scontimagazzinosconti.OrderBy(d => d.QuantitaScaglione).ToList()
                    })
                    .ToList();

                // Sorting runs in memory after ToList, by producer, then category, then unit; a
                // null name sorts before any text.
                foreach (var riga in righe.OrderBy(x => x.Produttore).ThenBy(x => x.CategoriaSconto).ThenBy(x => x.UnitaMisura))
                {
                    // The caller receives the Scontimagazzino that CopiaProprieta returns for a
                    // fresh object, never the query's row. The display names are then set on it.
                    Scontimagazzino s = GestioneDB.CopiaProprieta(riga.Sconto, new Scontimagazzino());
                    s.Fornitore = riga.Fornitore;
                    s.Produttore = riga.Produttore;
                    s.CategoriaSconto = riga.CategoriaSconto;
                    s.UnitaMisura = riga.UnitaMisura;
                    // Tiers keep the order of the query, so tiers at 10, 50 and 100 come out in
                    // that order.
                    s.ListaScontiDettaglio = new ObservableCollection<Scontimagazzinosconti>(
                        riga.Dettaglio.Select(d => GestioneDB.CopiaProprieta(d, new Scontimagazzinosconti())));
                    lista.Add(s);
                }
            }
            return lista;
        }

        /// <summary>
        /// Reloads the tiers of one rule, lowest QuantitaScaglione first; an unknown id gives an
        /// empty collection. Filter and sort run in the database and the conversion runs in memory,
        /// and the collection is filled before the context is disposed.
        /// </summary>
        public ObservableCollection<Scontimagazzinosconti> GetScontiDettaglio(int idscontimagazzino)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
                return new ObservableCollection<Scontimagazzinosconti>(dc.scontimagazzinosconti.AsNoTracking()
                    .Where(x => x.IdScontiMagazzino == idscontimagazzino).OrderBy(x => x.QuantitaScaglione).ToList()
                    .Select(x => GestioneDB.CopiaProprieta(x, new Scontimagazzinosconti())));
        }

        /// <summary>
        /// The lookups start with an empty choice: a rule without producer, category or unit
        /// applies to all of them.
        /// </summary>
        public ObservableCollection<Produttori> GetProduttori()
        {
            // The first element is a blank Produttori, so the list always has one more entry than
            // the table: with three producers it holds four, the blank one first and the rest
            // ordered by Descrizione.
            ObservableCollection<Produttori> lista = new ObservableCollection<Produttori> { new Produttori() };
            using (LibreriaDBContext dc = new LibreriaDBContext())
                foreach (var x in dc.produttori.AsNoTracking().OrderBy(x => x.Descrizione).ToList())
                    lista.Add(new Produttori { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione });
            return lista;
        }

        public ObservableCollection<UnitaMisure> GetUnitaMisure()
        {
            // Same blank first entry as GetProduttori, here followed by units ordered by Codice.
            ObservableCollection<UnitaMisure> lista = new ObservableCollection<UnitaMisure> { new UnitaMisure() };
            using (LibreriaDBContext dc = new LibreriaDBContext())
                foreach (var x in dc.unitamisure.AsNoTracking().OrderBy(x => x.Codice).ToList())
                    lista.Add(new UnitaMisure { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione });
            return lista;
        }

        public ObservableCollection<CategoriaSconto> GetCategoriaSconto()
        {
            // Same blank first entry, followed by categories ordered by Codice.
            ObservableCollection<CategoriaSconto> lista = new ObservableCollection<CategoriaSconto> { new CategoriaSconto() };
            using (LibreriaDBContext dc = new LibreriaDBContext())
                foreach (var x in dc.categoriasconto.AsNoTracking().OrderBy(x => x.Codice).ToList())
                    lista.Add(new CategoriaSconto { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione });
            return lista;
        }

        /// <summary>
        /// Inserts (nuovo) or updates the rule; a new rule gets back its Id, which its tiers need.
        /// </summary>
        public bool AggiornaSconto(Scontimagazzino itemdarec, bool nuovo)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // On an update the rule must still exist: First throws InvalidOperationException
                // when no rule has this Id, before anything is saved.
                Libreria.Model.scontimagazzino x = nuovo ? new Libreria.Model.scontimagazzino()
                    : dc.scontimagazzino.First(z => z.Id == itemdarec.Id);
                // Only these seven fields are written; on an update every other column keeps its
                // stored value.
                x.IdAzienda = itemdarec.IdAzienda;
                x.IdListinoVendita = itemdarec.IdListinoVendita;
                x.IdFornitore = itemdarec.IdFornitore;
                x.IdProduttore = itemdarec.IdProduttore;
                x.IdCategoriaSconto = itemdarec.IdCategoriaSconto;
                x.IdUnitaMisura = itemdarec.IdUnitaMisura;
                x.TipoSconto = itemdarec.TipoSconto;
                if (nuovo)
                    dc.scontimagazzino.Add(x);
                // The Id is copied back only after a successful save; when Salvadati returns
                // false, the caller's object keeps the Id it had.
                bool rit = GestioneDB.Salvadati(dc);
                if (rit)
                    itemdarec.Id = x.Id;
                return rit;
            }
        }

        /// <summary>
        /// Deletes the rule together with its tiers.
        /// </summary>
        public bool CancellaSconto(Scontimagazzino itemdacanc)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // The tiers are marked first and the rule after, and both go in the same Salvadati
                // call. A rule already gone is skipped and the save still runs.
                dc.scontimagazzinosconti.RemoveRange(dc.scontimagazzinosconti.Where(z => z.IdScontiMagazzino == itemdacanc.Id));
                Libreria.Model.scontimagazzino x = dc.scontimagazzino.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (x != null)
                    dc.scontimagazzino.Remove(x);
                return GestioneDB.Salvadati(dc);
            }
        }

        public bool AggiornaDettaglio(Scontimagazzinosconti itemdarec, bool nuovo)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // Unlike AggiornaSconto, the fields are not set one by one but go through
                // CopiaProprieta with its third argument true.
                Libreria.Model.scontimagazzinosconti x = nuovo ? new Libreria.Model.scontimagazzinosconti()
                    : dc.scontimagazzinosconti.First(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, x, true);
                if (nuovo)
                    dc.scontimagazzinosconti.Add(x);
                // As with rules, the new tier's Id reaches the caller only on success.
                bool rit = GestioneDB.Salvadati(dc);
                if (rit)
                    itemdarec.Id = x.Id;
                return rit;
            }
        }

        public bool CancellaDettaglio(Scontimagazzinosconti itemdacanc)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // A missing tier is not an error here: nothing is removed and Salvadati alone
                // decides the result.
                Libreria.Model.scontimagazzinosconti x = dc.scontimagazzinosconti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (x != null)
                    dc.scontimagazzinosconti.Remove(x);
                return GestioneDB.Salvadati(dc);
            }
        }
    }
}
