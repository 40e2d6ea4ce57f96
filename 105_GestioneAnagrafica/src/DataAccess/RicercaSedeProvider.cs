/*
 * Lists the sites of one company through Entity Framework, naming each site after the
 * RagionprineVane of its linked registry record, and offers an in-memory filtered variant of that
 * list.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;


namespace GestioneAnagrafica.DataAccess
{
    public static partial class RicercaSedeProvider
    {
        public static string NomeDLL = "GestioneAnagrafica";

        /// <summary>
        /// Returns the sites of the company whose Codice matches, named after their registry
        /// record and sorted by description.
        /// </summary>
        public static ObservableCollection<Sedi> GetSedi(short codiceazienda)
        {
            ObservableCollection<Sedi> Table = new ObservableCollection<Sedi>();
            using (var db = new LibreriaDBContext())
            {
                // The company is found by Codice. If none matches, the empty collection is
                // returned and no site query runs.
                var azienda = db.aziende.FirstOrDefault(a => a.Codice == codiceazienda);
                if (azienda == null) return Table;

                // Sites are chosen by the company's Id. The inner join on IdAnagrafica drops any
                // site with no matching anagrafica row.
                var Tab = db.aziendesedi.Where(s => s.IdAziende == azienda.Id)
                    .Join(db.anagrafica, TAziendeSedi => TAziendeSedi.IdAnagrafica, Tanagrafica => Tanagrafica.Id, (TAziendeSedi, Tanagrafica) => new { TAziendeSedi, Tanagrafica })
                    .Select(h => new { h.TAziendeSedi.Id, h.TAziendeSedi.Codice, h.TAziendeSedi.IdAnagrafica, h.Tanagrafica.RagionprineVane }).ToList();
                foreach (var item in Tab)
                {
                    Sedi e = new Sedi();
                    e.Id = item.Id;
                    e.Codice = item.Codice;
                    e.IdAnagrafica = item.IdAnagrafica;
                    e.Descrizione = item.RagionprineVane;
                    Table.Add(e);
                }
            }
            // The result is a new collection sorted by Descrizione, which is the RagionprineVane
            // copied from the registry record.
            return new ObservableCollection<Sedi>(Table.OrderBy(sede => sede.Descrizione));
        }


        internal static IEnumerable<Sedi> GetSediFiltrate(short codiceazienda, string StringaVaiA)
        {
          // Case-insensitive substring match on Descrizione over the full reloaded list; an empty
          // StringaVaiA keeps every site.
          return GetSedi(codiceazienda).Where(c => c.Descrizione.ToUpper().Contains(StringaVaiA.ToUpper()));
        }

    }
}
