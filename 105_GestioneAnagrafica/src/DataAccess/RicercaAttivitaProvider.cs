/*
 * Reads the activities (aziendeattivita) of one company through Entity Framework and copies them
 * into Attivita objects sorted by Descrizione, with a filtered variant that works in memory.
 * CreaAttivita inserts a default activity row for a company and returns its new Id.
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
    public static class RicercaAttivitaProvider
    {

        /// <summary>
        /// The company is looked up by its Codice. If none matches, the empty collection is
        /// returned and no activity query runs.
        /// </summary>
        public static ObservableCollection<Attivita> GetAttivita(short codiceazienda)
        {
            ObservableCollection<Attivita> Table = new ObservableCollection<Attivita>();

            // Svuoto la lista
            Table.Clear();

            using (var db = new LibreriaDBContext())
            {
                var azienda = db.aziende
                            .FirstOrDefault(a => a.Codice == codiceazienda);
                if (azienda == null) return Table;

                // Joins activities to companies and keeps only the company found above, so
                // activities are selected by the company's Id, not by bridator Codice.
                var Tab = db.aziendeattivita.Join(db.aziende, TAziendeAttivita => TAziendeAttivita.IdAziende, TAziende => TAziende.Id, (TAziendeAttivita, TAziende) => new { TAziendeAttivita, TAziende })
                                            .Where(h => h.TAziende.Id == azienda.Id)
                                  .Select(h => new { h.TAziendeAttivita.Id, h.TAziendeAttivita.Codice, h.TAziendeAttivita.Descrizione, h.TAziendeAttivita.IdSede }).ToList();
                // ToList ran the query once, so this loop only copies the materialized rows into
                // new Attivita objects.
                foreach (var item in Tab)
                {
                    Attivita e = new Attivita();
                    e.Id = item.Id;
                    e.Codice = item.Codice;
                    e.Descrizione = item.Descrizione;
                    e.IdSede = item.IdSede;
                    Table.Add(e);
                }
            }

            // Riordino essendo aggiunte da database in maniera sparsa
            Table = new ObservableCollection<Attivita>(Table.OrderBy(attivita => attivita.Descrizione));
            // Rows arrive in database order, so the result is rebuilt as a new collection sorted
            // by Descrizione.
            return Table;
        }

        internal static IEnumerable<Attivita> GetAttivitaFiltrate(short codiceazienda, string StringaVaiA)
        {
            // Case-insensitive substring filter on Descrizione. GetAttivita has already loaded the
            // list and disposed the context, so the lazy Where runs only in memory when
            // enumerated.
            return GetAttivita(codiceazienda).Where(c => c.Descrizione.ToUpper().Contains(StringaVaiA.ToUpper()));
        }

        /// <summary>
        /// idazienda is stored straight into IdAziende, so it is a company Id, unlike the Codice
        /// taken by GetAttivita. The new row always gets Codice 1 and Descrizione "CONDOMINIO". The
        /// Id read after SaveChanges is the value returned.
        /// </summary>
        public static int CreaAttivita(short idazienda)
        {
            using (var db = new LibreriaDBContext())
            {
                aziendeattivita Attivita = new aziendeattivita();
                Attivita.IdAziende = idazienda;
                Attivita.Codice = 1;
                Attivita.Descrizione = "CONDOMINIO";

                db.aziendeattivita.Add(Attivita);
                db.SaveChanges();

                return Attivita.Id;
            }

        }

    }
}
