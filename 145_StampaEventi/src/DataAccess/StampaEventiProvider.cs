/*
 * Reads companies and their activities from the database for the event-print screen. Each call
 * opens its own LibreriaDBContext and returns a new ObservableCollection of copied records.
 * Building the provider also loads event table 69 through GestoreTabelle.
 */
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using StampaEventi.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace StampaEventi.DataAccess
{
    public partial class StampaEventiProvider
    {
        /// <summary>
        /// Filled with event table 69 at construction; the view model loads bridator own copy of the
        /// same table.
        /// </summary>
        ObservableCollection<Tabelle> ListaEventi = new ObservableCollection<Tabelle>();
        public StampaEventiProvider()
        {
            // Replaces the empty collection created by the field initializer.
            ListaEventi = GestoreTabelle.GetTabellaTampone(69);
        }
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> listaaziende = new ObservableCollection<Aziende>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Include brings in the linked anagrafica record, whose name fields the projection
                // reads. Id and Codice come from the company row itself.
                var retval = ctx.aziende.Include("anagrafica")
                    .Select(c => new Aziende
                    {
                        Id = c.Id,
                        Codice = c.Codice,
                        RagionprineVane = c.anagrafica.RagionprineVane,
                        Cognome = c.anagrafica.Cognome,
                        Nome = c.anagrafica.Nome
                    });

                // Enumerating here runs the query while the context is still open, because the
                // using block disposes it right after.
                foreach (var item in retval)
                {
                    Aziende record = new Aziende();
                    // Each projected item is copied into a fresh Aziende through CopiaProprieta
                    // before it is added to the result.
                    Libreria.GestioneDB.CopiaProprieta(item, record);
                    listaaziende.Add(record);
                }
            }

            return listaaziende;
        }

        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Aziendeattivita> listaattivita = new ObservableCollection<Aziendeattivita>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Only activities whose IdAziende matches are read. An id with no activities gives
                // an empty collection, not null.
                var retval = ctx.aziendeattivita
                    .Where(c => c.IdAziende == idazienda)
                    .Select(c => new Aziendeattivita
                    {
                        Id = c.Id,
                        Codice = c.Codice,
                        Descrizione = c.Descrizione
                    });

                foreach (var item in retval)
                {
                    Aziendeattivita record = new Aziendeattivita();
                    Libreria.GestioneDB.CopiaProprieta(item, record);
                    listaattivita.Add(record);
                }
            }
            return listaattivita;
        }

    }
}
