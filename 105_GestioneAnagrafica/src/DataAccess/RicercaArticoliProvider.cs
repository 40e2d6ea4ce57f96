/*
 * Each method opens its own LibreriaDBContext, reads rows, builds new model objects from them and
 * disposes the context before returning. The article query always filters on the current company
 * and can add a producer, a goods-group and a hotel-service filter. Producer and group
 * descriptions are then looked up in memory. GetArticoliFiltrati reloads the full article list on
 * every call and filters it in memory by the typed text.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace GestioneAnagrafica.DataAccess
{
    /// <summary>
    /// Articles of the current company for the article search window, with their producers and
    /// goods groups. With swfiltrohotel only warehouse articles are listed (no hotel service type).
    /// </summary>
    public static class RicercaArticoliProvider
    {
        public static ObservableCollection<GruppiMerce> GetGruppiMerce()
        {
            ObservableCollection<GruppiMerce> Table = new ObservableCollection<GruppiMerce>();
            using (var db = new LibreriaDBContext())
            {
                // ToList reads the ordered rows before the context is disposed, and each row is
                // turned into a new GruppiMerce with its Id, description and parent Id.
                foreach (var item in db.gruppimerce.OrderBy(g => g.Descrizione).ToList())
                    Table.Add(new GruppiMerce { Id = item.Id, Descrizione = item.Descrizione, IdParent = item.IdParent });
            }
            return Table;
        }

        public static ObservableCollection<Produttori> GetProduttori()
        {
            ObservableCollection<Produttori> Table = new ObservableCollection<Produttori>();
            using (var db = new LibreriaDBContext())
            {
                foreach (var item in db.produttori.OrderBy(p => p.Descrizione).ToList())
                    Table.Add(new Produttori { Id = item.Id, Codice = item.Codice, Descrizione = item.Descrizione });
            }
            return Table;
        }

        public static ObservableCollection<Articoli> GetArticoli(bool swfiltrohotel)
        {
            return GetArticoli(null, null, swfiltrohotel);
        }

        /// <summary>
        /// A null producer or goods group, or one with Id 0, sets no filter.
        /// </summary>
        public static ObservableCollection<Articoli> GetArticoli(Produttori produttore, GruppiMerce gruppomerce, bool swfiltrohotel)
        {
            ObservableCollection<Articoli> Table = new ObservableCollection<Articoli>();
            // The current company Id is cast to short before it is compared with IdAziende in the
            // query.
            short idazienda = (short)InfoGlobali.IdAziendaCorrente;
            using (var db = new LibreriaDBContext())
            {
                // The Where calls are chained on the query, so every filter that applies runs as
                // one database query when ToList is called in the loop below.
                var query = db.articoli.Where(a => a.IdAziende == idazienda);
                if (produttore != null && produttore.Id != 0)
                    query = query.Where(a => a.IdProduttore == produttore.Id);
                if (gruppomerce != null && gruppomerce.Id != 0)
                    query = query.Where(a => a.IdGruppoMerce == gruppomerce.Id);
                // Null and an empty string both count as no hotel service type.
                if (swfiltrohotel)
                    query = query.Where(a => a.htlTipoServizio == null || a.htlTipoServizio == "");
                // Both lookup tables are loaded whole, once per call, and then searched in memory
                // for each article instead of being joined in the query.
                var produttori = db.produttori.ToList();
                var gruppimerce = db.gruppimerce.ToList();
                foreach (var item in query.ToList())
                {
                    Articoli e = new Articoli();
                    e.Id = item.Id;
                    e.Codice = item.Codice;
                    e.Descrizione = item.Descrizione;
                    // A missing producer or group Id becomes 0, so the lookup below usually finds
                    // no row and the description stays null.
                    e.IdProduttore = item.IdProduttore ?? 0;
                    e.IdGruppoMerce = item.IdGruppoMerce ?? 0;
                    e.Produttore = produttori.FirstOrDefault(p => p.Id == e.IdProduttore)?.Descrizione;
                    e.GruppoMerce = gruppimerce.FirstOrDefault(g => g.Id == e.IdGruppoMerce)?.Descrizione;
                    Table.Add(e);
                }
            }
            // Sorting by description happens after loading, into a new collection.
            return new ObservableCollection<Articoli>(Table.OrderBy(articolo => articolo.Descrizione));
        }

        /// <summary>
        /// Tipo "C" keeps the codes that start with the text, "D" the descriptions that contain it.
        /// </summary>
        internal static IEnumerable<Articoli> GetArticoliFiltrati(string tipo, string StringaVaiA, bool swfiltrohotel)
        {
            var lista = GetArticoli(swfiltrohotel);
            // With no text the whole list is returned, sorted by description.
            if (string.IsNullOrEmpty(StringaVaiA))
                return lista;
            // Both sides are upper-cased before comparing: with tipo "C", the text "ab" keeps code
            // "AB12" but not "XAB". Matches are then re-sorted by code. Any tipo other than "C"
            // searches descriptions and keeps the description order.
            if (tipo == "C")
                return lista.Where(c => c.Codice != null && c.Codice.ToUpper().StartsWith(StringaVaiA.ToUpper())).OrderBy(c => c.Codice);
            return lista.Where(c => c.Descrizione != null && c.Descrizione.ToUpper().Contains(StringaVaiA.ToUpper()));
        }
    }
}
