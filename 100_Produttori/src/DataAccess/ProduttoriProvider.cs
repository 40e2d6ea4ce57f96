/*
 * Maps producer rows to view models and writes them back, each method using its own short-lived
 * LibreriaDBContext so no tracked entity is shared between calls. GetProduttori loads each
 * producer with its customer/supplier and registry row to fill the supplier's display name.
 * Aggiorna and Cancella copy or remove one row and return what GestioneDB.Salvadati returns.
 * Accorpa repoints dependent rows from one producer id to another before removing the first.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;

namespace Produttori.DataAccess
{
    /// <summary>
    /// Reads and writes the producers (table produttori); the usual supplier is shown by the
    /// registry name of its customer/supplier row.
    /// </summary>
    public class ProduttoriProvider
    {
        public ObservableCollection<Model.Produttori> GetProduttori()
        {
            ObservableCollection<Model.Produttori> lista = new ObservableCollection<Model.Produttori>();

            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // Include and ThenInclude load clifor and its anagrafica in the same query, so the
                // name below needs no further lookup. The null-conditional access leaves
                // FornitoreAbituale null when a producer has no usual supplier or that supplier
                // has no registry row.
                foreach (produttori item in dc.produttori.Include(x => x.clifor).ThenInclude(x => x.anagrafica))
                {
                    lista.Add(new Model.Produttori
                    {
                        Id = item.Id,
                        Codice = item.Codice,
                        Descrizione = item.Descrizione,
                        IdFornitoreAbituale = item.FornitoreAbituale,
                        FornitoreAbituale = item.clifor?.anagrafica?.RagionprineVane,
                        PrefissoBarCodeTaglieColori = item.PrefissoBarCodeTaglieColori,
                        Sigla = item.Sigla
                    });
                }
            }
            return lista;
        }

        public bool Aggiorna(Model.Produttori itemdarec, bool nuovo)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // With nuovo true a fresh entity is filled and then added below. Otherwise the
                // tracked row with the same Id is edited in place, and change tracking turns the
                // assignments into an update when the context is saved.
                produttori item = nuovo ? new produttori() : dc.produttori.FirstOrDefault(z => z.Id == itemdarec.Id);

                item.Codice = itemdarec.Codice;
                item.Descrizione = itemdarec.Descrizione;
                item.FornitoreAbituale = itemdarec.IdFornitoreAbituale;
                item.PrefissoBarCodeTaglieColori = itemdarec.PrefissoBarCodeTaglieColori;
                item.Sigla = itemdarec.Sigla;

                if (nuovo)
                    dc.produttori.Add(item);

                return GestioneDB.Salvadati(dc);
            }
        }

        public bool Cancella(Model.Produttori itemdacanc)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                produttori item = dc.produttori.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // An id with no row removes nothing, and the save still runs.
                if (item != null)
                    dc.produttori.Remove(item);

                return GestioneDB.Salvadati(dc);
            }
        }

        /// <summary>
        /// Moves the articles, agents' commissions and warehouse discounts of one producer to
        /// another, then deletes the first.
        /// </summary>
        internal void Accorpa(short idelementodaaccorpare, short idelementonuovo)
        {
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // First throws when no producer has this id, before any dependent row is touched.
                produttori elementodaeliminare = dc.produttori.First(x => x.Id == idelementodaaccorpare);

                foreach (articoli item in dc.articoli.Where(x => x.IdProduttore == idelementodaaccorpare).ToList())
                    item.IdProduttore = idelementonuovo;

                foreach (agentiprovvigioni item in dc.agentiprovvigioni.Where(x => x.IdProduttore == idelementodaaccorpare).ToList())
                    item.IdProduttore = idelementonuovo;

                foreach (scontimagazzino item in dc.scontimagazzino.Where(x => x.IdProduttore == idelementodaaccorpare).ToList())
                    item.IdProduttore = idelementonuovo;

                // The moved references are saved before the delete, so no article, commission or
                // discount row still points to the producer when it is removed.
                dc.SaveChanges();

                dc.produttori.Remove(elementodaeliminare);
                dc.SaveChanges();
            }
        }
    }
}
