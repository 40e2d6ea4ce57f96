/*
 * Reads the studios, technicians, clients and fee services that the fee-entry screens offer, and
 * reads, saves and deletes the entries in movimentiparcellazione. Each method opens its own
 * LibreriaDBContext and disposes it before returning, so nothing is shared between calls and every
 * list is filled while its context is still open. GetClienti takes a studio Id, while GetServizi
 * and GetInfoMovimenti take the company id that GetStudi puts in Studio.IdAzienda.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using LibreriaPaghe.Model;
using MovimentiParcellazione.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace MovimentiParcellazione.DataAccess
{
    /// <summary>
    /// Has no fields, so one instance can serve any number of calls in any order.
    /// </summary>
    public class MovimentiParcellazioneProvider
    {
        public MovimentiParcellazioneProvider() { }

        /// <summary>
        /// The studios that are also a company (the same registry record): that company holds the
        /// services and the entries.
        /// </summary>
        internal ObservableCollection<Studio> GetStudi()
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The collection constructor runs the query here, inside the using block; the
                // context is disposed on return. The inner join leaves out a studio with no
                // company on the same IdAnagrafica, and lists a studio twice if two companies
                // share it.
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

        internal ObservableCollection<Tabelle> GetTecnici()
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Every technician is listed, ordered by name; Sigla is shown as the row's Codice.
                return new ObservableCollection<Tabelle>(
                    from tecnici in ctx.tecnici
                    orderby tecnici.anagrafica.RagionprineVane
                    select new Tabelle
                    {
                        Id = tecnici.Id,
                        Codice = tecnici.Sigla,
                        Descrizione = tecnici.anagrafica.RagionprineVane
                    }
                );
            }
        }

        /// <summary>
        /// The studio's clients as the fee calculation picks them: its companies with no "PARCELLA"
        /// assignment, and those assigned to it for "PARCELLA".
        /// </summary>
        internal ObservableCollection<Cliente> GetClienti(int idstudio)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // A company of this studio with no PARCELLA row is kept. A company of this studio
                // whose PARCELLA row names another studio is dropped. A company of another studio
                // with a PARCELLA row for this one is kept.
                return new ObservableCollection<Cliente>(
                    from aziende in ctx.aziende
                    where (aziende.Studio == idstudio && !aziende.aziendestudio.Any(x => x.Utilizzo == "PARCELLA"))
                        || aziende.aziendestudio.Any(x => x.Utilizzo == "PARCELLA" && x.IdStudio == idstudio)
                    orderby aziende.anagrafica.RagionprineVane
                    select new Cliente
                    {
                        Id = aziende.Id,
                        Codice = aziende.Codice,
                        Descrizione = aziende.anagrafica.RagionprineVane
                    }
                );
            }
        }

        /// <summary>
        /// The company's fee services (articles with a service type).
        /// </summary>
        internal ObservableCollection<Articoli> GetServizi(short idazienda)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Articles with no TipoServizioParcellazione are skipped; UnitaMisura takes the
                // code of the linked unit of measure.
                return new ObservableCollection<Articoli>(
                    from articoli in ctx.articoli
                    where articoli.TipoServizioParcellazione != null && articoli.IdAziende == idazienda
                    orderby articoli.Descrizione
                    select new Articoli
                    {
                        Id = articoli.Id,
                        IdAziende = articoli.IdAziende,
                        Codice = articoli.Codice,
                        Descrizione = articoli.Descrizione,
                        DescrizioneAggiuntiva = articoli.DescrizioneAggiuntiva,
                        PrezzoVendita = articoli.PrezzoVendita,
                        UnitaMisura = articoli.unitamisure.Codice
                    }
                );
            }
        }

        /// <summary>
        /// The company's entries, newest first; the dates, client and technician filter where given.
        /// </summary>
        internal ObservableCollection<InfoMovimento> GetInfoMovimenti(short idazienda, DateTime? dalladata = null, DateTime? alladata = null, Cliente cliente = null, Tabelle tecnico = null)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The query is built up step by step and only runs when the collection below is
                // filled, so every filter given is applied together in the database.
                var movimenti = ctx.movimentiparcellazione.Where(x => x.IdAzienda == idazienda);
                // Only the day of the start date counts: a start at 10:30 is moved back to
                // midnight, so entries earlier that day are kept.
                if (dalladata != null)
                    movimenti = movimenti.Where(x => x.Data >= dalladata.Value.Date);
                // The end date is made exclusive on the next midnight: an end of day D at 18:00
                // becomes D+1 at 00:00, so entries up to 23:59 on D are kept.
                if (alladata != null)
                    movimenti = movimenti.Where(x => x.Data < alladata.Value.Date.AddDays(1));
                // Client and technician are matched by Id only; their other properties play no
                // part.
                if (cliente != null)
                    movimenti = movimenti.Where(x => x.IdCliente == cliente.Id);
                if (tecnico != null)
                    movimenti = movimenti.Where(x => x.IdTecnico == tecnico.Id);
                return new ObservableCollection<InfoMovimento>(
                    from mov in movimenti
                    orderby mov.Data descending
                    select new InfoMovimento
                    {
                        // When the entry has no text of its own, the description of its article is
                        // shown.
                        Id = mov.Id,
                        Cliente = mov.aziende_IdCliente.anagrafica.RagionprineVane,
                        Tecnico = mov.tecnici.anagrafica.RagionprineVane,
                        Data = mov.Data,
                        Descrizione = mov.Descrizione ?? mov.articoli.Descrizione
                    }
                );
            }
        }

        internal Movimentiparcellazione GetMovimento(int id)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The found row is copied into a new Movimentiparcellazione, so the caller gets an
                // object that is not tied to the disposed context.
                return GestioneDB.CopiaProprieta(ctx.movimentiparcellazione.FirstOrDefault(x => x.Id == id), new Movimentiparcellazione());
            }
        }

        internal void AggiornaMovimento(Movimentiparcellazione movimento)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // An Id with no row, such as a new entry's, leads to an insert; otherwise the
                // found row is updated.
                var mov = ctx.movimentiparcellazione.FirstOrDefault(x => x.Id == movimento.Id);
                if (mov == null)
                {
                    mov = new Libreria.Model.movimentiparcellazione();
                    ctx.movimentiparcellazione.Add(mov);
                }
                // The values are copied onto the tracked row, so the save writes them for both a
                // new and an existing entry.
                GestioneDB.CopiaProprieta(movimento, mov);
                GestioneDB.Salvadati(ctx);
            }
        }

        internal void CancellaMovimento(int id)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var mov = ctx.movimentiparcellazione.FirstOrDefault(x => x.Id == id);
                // An Id with no row leaves the database untouched and nothing is saved.
                if (mov != null)
                {
                    ctx.movimentiparcellazione.Remove(mov);
                    GestioneDB.Salvadati(ctx);
                }
            }
        }
    }
}
