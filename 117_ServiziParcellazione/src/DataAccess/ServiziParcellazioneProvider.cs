/*
 * Reads and writes the data behind the parcel-services editor through LibreriaDBContext. Each
 * method opens its own context in a using block, and the list lookups copy their query results
 * into an ObservableCollection that the view model can bind. Saves go through GestioneDB.Salvadati
 * on the same context that loaded or added the entity. GetServizi filters articles by company and
 * by a non-null service type, AggiornaServizio inserts or updates by Id, CancellaServizio deletes
 * by Id, and GetPz finds or creates the "PZ" unit and returns its Id.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.DataContext;
using Libreria.Model;
using ServiziParcellazione.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace ServiziParcellazione.DataAccess
{
    public class ServiziParcellazioneProvider
    {
        public ServiziParcellazioneProvider() { }

        /// <summary>
        /// The offices whose registry record is also a company: that company holds the services.
        /// </summary>
        internal ObservableCollection<Studio> GetStudi()
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Both joins are inner joins, so an office with no matching aziende row or no
                // anagrafica row is left out. An office matched by two aziende rows would be
                // listed twice. The result is sorted by RagionprineVane.
                return new ObservableCollection<Studio>(
                    from studio in ctx.studio
                    join aziende in ctx.aziende on studio.IdAnagrafica equals aziende.IdAnagrafica
                    join anagrafica in ctx.anagrafica on studio.IdAnagrafica equals anagrafica.Id
                    orderby anagrafica.RagionprineVane
                    select new Studio
                    {
                        // Id is the office's own Id, while IdAzienda is the company's Id. The view
                        // model uses the first to pick the current office and the second to filter
                        // and create services.
                        Id = studio.Id,
                        Descrizione = anagrafica.RagionprineVane,
                        IdAzienda = aziende.Id
                    }
                );
            }
        }

        /// <summary>
        /// Each lookup opens bridator own context and materializes the results before the context is
        /// disposed.
        /// </summary>
        internal ObservableCollection<Tabelle> GetUnitadiMisura()
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                return new ObservableCollection<Tabelle>(
                    from unita in ctx.unitamisure
                    orderby unita.Descrizione
                    select new Tabelle
                    {
                        Id = unita.Id,
                        Codice = unita.Codice,
                        Descrizione = unita.Descrizione
                    }
                );
            }
        }

        /// <summary>
        /// Only code and description are filled; the Id stays at bridator default.
        /// </summary>
        internal ObservableCollection<Tabelle> GetCodiciIva()
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                return new ObservableCollection<Tabelle>(
                    from codici in ctx.codiciiva
                    orderby codici.Descrizione
                    select new Tabelle
                    {
                        Codice = codici.Codice,
                        Descrizione = codici.Descrizione
                    }
                );
            }
        }

        internal ObservableCollection<Articoli> GetServizi(short idazienda)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Only rows with a non-null TipoServizioParcellazione count as services, so the
                // company's other articles never appear here.
                return new ObservableCollection<Articoli>(
                    from articoli in ctx.articoli
                    where articoli.TipoServizioParcellazione != null && articoli.IdAziende == idazienda
                    orderby articoli.Descrizione
                    select new Articoli
                    {
                        // A null unit of measure in the database becomes 0, which
                        // AbilitaAggiornaServizio treats as missing, so such a service needs a
                        // unit before it can be saved again.
                        Codice = articoli.Codice,
                        CodiceIva = articoli.CodiceIva,
                        Descrizione = articoli.Descrizione,
                        DescrizioneAggiuntiva = articoli.DescrizioneAggiuntiva,
                        IdAziende = articoli.IdAziende,
                        Id = articoli.Id,
                        IdUnitaMisura = articoli.IdUnitaMisura ?? 0,
                        PrezzoVendita = articoli.PrezzoVendita,
                        TipoServizioParcellazione = articoli.TipoServizioParcellazione
                    }
                );
            }
        }
        /// <summary>
        /// This is an upsert keyed on ServizioCorrente.Id. A new service from NuovoServizio has Id
        /// 0; when no row has that Id, a new article is added with the defaults below and then
        /// filled from the model.
        /// </summary>
        internal void AggiornaServizio(Articoli ServizioCorrente)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                articoli articoli = ctx.articoli.FirstOrDefault(x => x.Id == ServizioCorrente.Id);
                if (articoli == null)
                {
                    // The Articoli model has no properties with these names, so on insert they
                    // take these fixed values, while an update leaves them as the row already
                    // holds them.
                    articoli = new articoli();
                    articoli.TipoCarico = "P";
                    articoli.TipoScarico = "P";
                    articoli.TipoArticolo = "M";
                    articoli.ComposizioneColli = 1;
                    articoli.swPrezziIvati = false;
                    articoli.swScadenze = true;
                    articoli.swLotti = false;
                    articoli.swMatricole = false;
                    articoli.GestioneMatricole = string.Empty;
                    ctx.articoli.Add(articoli);
                }

                // The copy runs after Add, so the tracked entity already carries the edited values
                // when the single save runs, for inserts and updates alike.
                GestioneDB.CopiaProprieta(ServizioCorrente, articoli);
                GestioneDB.Salvadati(ctx);
            }
        }

        internal void CancellaServizio(int idservizio)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // An Id with no row, such as one already deleted, is ignored and nothing is saved.
                articoli articoli = ctx.articoli.FirstOrDefault(x => x.Id == idservizio);
                if (articoli != null)
                {
                    ctx.Remove(articoli);
                    GestioneDB.Salvadati(ctx);
                }
            }
        }
        internal int GetPz()
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The unit is looked up by code "PZ". If it is missing, it is created and saved at
                // once, so the returned Id is the one the database assigned rather than 0.
                unitamisure pz = ctx.unitamisure.FirstOrDefault(x => x.Codice == "PZ");
                if (pz == null)
                {
                    pz = new unitamisure();
                    pz.Codice = "PZ";
                    pz.Descrizione = "Pezzi";
                    ctx.unitamisure.Add(pz);
                    GestioneDB.Salvadati(ctx);
                }
                return pz.Id;
            }
        }
    }
}
