/*
 * Every method opens its own LibreriaDBContext and disposes it before returning, so the provider
 * keeps no state and no tracked entity outlives a call. Reads project rows into the screen's model
 * types, and they fill the collection while the context is still open. Each write looks the row up
 * by Id and adds a new row when none matches. It then copies the item onto the row with
 * GestioneDB.CopiaProprieta, saves with GestioneDB.Salvadati and writes the row's Id back onto the
 * item. The IdAzienda that GetStudi returns is the key for GetServizi and CaricaDG, and a list's
 * Id from GetListini is the key for GetDettagli.
 */
using DGParcellazione.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;

namespace DGParcellazione.DataAccess
{
    /// <summary>
    /// Reads and writes the general settings of the fee billing (dgparcellazione) and the fee
    /// price lists with their tiers (testalistinoparcella, dettagliolistinoparcella).
    /// </summary>
    public class DGParcellazioneProvider
    {
        /// <summary>
        /// Nothing to set up, since each method creates its own context.
        /// </summary>
        public DGParcellazioneProvider() { }

        /// <summary>
        /// Each studio with its own company, the one whose registry record is the studio's; a
        /// studio with no such company is left out.
        /// </summary>
        internal ObservableCollection<Studio> GetStudi()
        {
            // This is an inner join, so a studio whose registry record is shared by two companies
            // appears once for each of them.
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The ObservableCollection constructor enumerates the query here, before the using
                // block disposes the context. Returning the bare query would run it on a disposed
                // context.
                return new ObservableCollection<Studio>(
                    from studio in ctx.studio
                    join aziende in ctx.aziende on studio.IdAnagrafica equals aziende.IdAnagrafica
                    orderby studio.anagrafica.RagionprineVane
                    select new Studio
                    {
                        Id = studio.Id,
                        Descrizione = studio.anagrafica.RagionprineVane,
                        IdAzienda = aziende.Id
                    }
                );
            }
        }

        /// <summary>
        /// The services (articles with a fee service type) of the studio's company.
        /// </summary>
        internal ObservableCollection<Articoli> GetServizi(short idazienda)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                return new ObservableCollection<Articoli>(
                    from articoli in ctx.articoli
                    where articoli.TipoServizioParcellazione != null && articoli.IdAziende == idazienda
                    orderby articoli.Codice
                    select new Articoli
                    {
                        // Only these six fields are filled, and every other property of the
                        // returned Articoli keeps its default value.
                        Id = articoli.Id,
                        IdAziende = articoli.IdAziende,
                        Codice = articoli.Codice,
                        Descrizione = articoli.Descrizione,
                        DescrizioneAggiuntiva = articoli.DescrizioneAggiuntiva,
                        PrezzoVendita = articoli.PrezzoVendita
                    }
                );
            }
        }

        /// <summary>
        /// Null when the company has no settings yet.
        /// </summary>
        internal Dgparcellazione CaricaDG(short idazienda)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.dgparcellazione record = ctx.dgparcellazione.FirstOrDefault(x => x.IdAzienda == idazienda);
                // The first row whose IdAzienda matches is copied into a detached Dgparcellazione,
                // so the caller can edit it after the context is gone.
                return record == null ? null : GestioneDB.CopiaProprieta(record, new Dgparcellazione());
            }
        }

        /// <summary>
        /// A new record takes the id the database gives it, so a second save updates the same row.
        /// </summary>
        internal void AggiornaDG(Dgparcellazione item)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // An item whose Id matches no row is inserted as a new row rather than rejected.
                Libreria.Model.dgparcellazione record = ctx.dgparcellazione.FirstOrDefault(x => x.Id == item.Id);
                if (record == null)
                {
                    record = new Libreria.Model.dgparcellazione();
                    // The new row is added before its values are copied. Because the context
                    // tracks it, it is still saved as an insert carrying those values.
                    ctx.dgparcellazione.Add(record);
                }
                // The item is copied onto the record, with the source first, as in CaricaDG where
                // the record is the source.
                GestioneDB.CopiaProprieta(item, record);
                GestioneDB.Salvadati(ctx);
                item.Id = record.Id;
            }
        }

        /// <summary>
        /// Only Id, Codice and Descrizione are read, ordered by code. The tiers are not loaded
        /// here; GetDettagli returns them for the list's Id.
        /// </summary>
        internal ObservableCollection<Testalistinoparcella> GetListini()
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                return new ObservableCollection<Testalistinoparcella>(
                    from listini in ctx.testalistinoparcella
                    orderby listini.Codice
                    select new Testalistinoparcella
                    {
                        Id = listini.Id,
                        Codice = listini.Codice,
                        Descrizione = listini.Descrizione
                    }
                );
            }
        }

        /// <summary>
        /// This is the same insert-or-update as AggiornaDG: after the first save the item carries
        /// the new Id, so saving again updates that row.
        /// </summary>
        internal void AggiornaListino(Testalistinoparcella item)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.testalistinoparcella record = ctx.testalistinoparcella.FirstOrDefault(x => x.Id == item.Id);
                if (record == null)
                {
                    record = new Libreria.Model.testalistinoparcella();
                    ctx.testalistinoparcella.Add(record);
                }
                GestioneDB.CopiaProprieta(item, record);
                GestioneDB.Salvadati(ctx);
                item.Id = record.Id;
            }
        }

        /// <summary>
        /// The list goes with its tiers, which mean nothing without it.
        /// </summary>
        internal void CancellaListino(int idlistino)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Include loads the tiers together with the list, so RemoveRange has them to
                // delete in the same save.
                Libreria.Model.testalistinoparcella record = ctx.testalistinoparcella.Include(x => x.dettagliolistinoparcella).FirstOrDefault(x => x.Id == idlistino);
                // An id with no matching list does nothing and saves nothing.
                if (record != null)
                {
                    ctx.dettagliolistinoparcella.RemoveRange(record.dettagliolistinoparcella);
                    ctx.testalistinoparcella.Remove(record);
                    GestioneDB.Salvadati(ctx);
                }
            }
        }

        /// <summary>
        /// The tiers of a list, from the lowest limit up, as the calculation reads them.
        /// </summary>
        internal ObservableCollection<Dettagliolistinoparcella> GetDettagli(int idtestata)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                return new ObservableCollection<Dettagliolistinoparcella>(
                    from dettagli in ctx.dettagliolistinoparcella
                    where dettagli.IdTestata == idtestata
                    orderby dettagli.FinoA
                    select new Dettagliolistinoparcella
                    {
                        // IdTestata comes from the argument, which the filter makes equal to the
                        // row's value. A tier with no price reads as 0, so FinoA 1000 with a null
                        // Prezzo gives a tier priced at 0.
                        Id = dettagli.Id,
                        IdTestata = idtestata,
                        FinoA = dettagli.FinoA,
                        Prezzo = dettagli.Prezzo ?? 0
                    }
                );
            }
        }

        internal void AggiornaDettaglio(Dettagliolistinoparcella item)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.dettagliolistinoparcella record = ctx.dettagliolistinoparcella.FirstOrDefault(x => x.Id == item.Id);
                if (record == null)
                {
                    record = new Libreria.Model.dettagliolistinoparcella();
                    ctx.dettagliolistinoparcella.Add(record);
                }
                GestioneDB.CopiaProprieta(item, record);
                GestioneDB.Salvadati(ctx);
                item.Id = record.Id;
            }
        }

        internal void CancellaDettaglio(int iddettaglio)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // A missing id is ignored, and the list head is never touched.
                Libreria.Model.dettagliolistinoparcella record = ctx.dettagliolistinoparcella.FirstOrDefault(x => x.Id == iddettaglio);
                if (record != null)
                {
                    ctx.dettagliolistinoparcella.Remove(record);
                    GestioneDB.Salvadati(ctx);
                }
            }
        }
    }
}
