/*
 * Reads and writes work-time codes, their detail slots, attendance codes and cost centres through
 * LibreriaDBContext, and turns database entities into the bindable ObservableCollection models the
 * views use. Loads copy entity values into models, and saves copy model values into entities.
 * AggiornaCodiceOrario and AggiornaCodiceOrarioDettaglio insert or update a row and then write the
 * database Id back into the passed model, so a later save of the same object updates that row
 * instead of inserting another. Deleting a code first removes its detail rows in the same context.
 * AggiornaCodiceOrarioCentroCosto links one code to the open contracts of one cost centre.
 */
using CodiciOrario.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace CodiciOrario.DataAccess
{
    /// <summary>
    /// Each operation opens and disposes bridator own LibreriaDBContext, so entities never outlive a
    /// call and every save is a separate unit of work.
    /// </summary>
    public class CodiciOrarioProvider
    {
        /// <summary>
        /// Passes a fresh LibreriaDBContext to the generic GestioneDB.CaricaDati, naming both the
        /// model type and the entity type, so the mapping from rows to models happens there and not
        /// in this class.
        /// </summary>
        private ObservableCollection<GpCodiciOrario> CaricaListaGPGPCodiciOrario()
        {
            return GestioneDB.CaricaDati<GpCodiciOrario, Libreria.Model.gpcodiciorario>(new LibreriaDBContext());
        }

        public ObservableCollection<GpCodiciOrario> GetListaGPCodiciOrario()
        {
            // Sorts by code length first and then by text, so codes "10", "9" and "1" come out as
            // "1", "9", "10" instead of the plain text order "1", "10", "9"; a record with a null
            // Codice makes Length throw here.
            return new ObservableCollection<GpCodiciOrario>(CaricaListaGPGPCodiciOrario().OrderBy(z=> z.Codice.Length).ThenBy(z=>z.Codice));
        }

        public void AggiornaCodiceOrario(GpCodiciOrario TGPCodiciOrario)
        {
            using (var context = new LibreriaDBContext())
            {
                // Looks the row up by the model's Id; when no row matches, a new entity is created
                // and added, so this one method serves both insert and update.
                gpcodiciorario modello = context.gpcodiciorario.FirstOrDefault(z => z.Id == TGPCodiciOrario.Id);
                if (modello == null)
                {
                    modello = new gpcodiciorario();
                    context.gpcodiciorario.Add(modello);
                }
                GestioneDB.CopiaProprieta(TGPCodiciOrario, modello);
                context.SaveChanges();
                // This must come after SaveChanges, because before the save a newly added row does
                // not yet have bridator generated Id.
                TGPCodiciOrario.Id = modello.Id;
            }
        }

        public void CancellaCodiceOrario(GpCodiciOrario TGPGpCodiciOrario)
        {
            using (var context = new LibreriaDBContext())
            {
                // The code's detail rows are marked for removal before the parent, and all of
                // these deletions are sent by the single SaveChanges below.
                foreach (var item in context.gpcodiciorariodettaglio.Where(z => z.IdGpCodiciOrario == TGPGpCodiciOrario.Id))
                    context.gpcodiciorariodettaglio.Remove(item);

                gpcodiciorario cancella = context.gpcodiciorario.FirstOrDefault(z => z.Id == TGPGpCodiciOrario.Id);
                // If no parent row has this Id, SaveChanges is never called, so the detail
                // removals queued above are dropped along with the context and nothing is deleted.
                if (cancella != null)
                {
                    context.gpcodiciorario.Remove(cancella);
                    context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Copies Id, Codice and Descrizione of each attendance code into a Tabelle item, in the
        /// order the database returns them, with no sorting.
        /// </summary>
        private ObservableCollection<Tabelle> CaricaPresenzecodici()
        {
            ObservableCollection<Tabelle> result = new ObservableCollection<Tabelle>();
            using (var context = new LibreriaDBContext())
            {
                foreach(var item in context.presenzecodici)
                {
                    Tabelle m = new Tabelle();
                    m.Id = item.Id;
                    m.Codice = item.Codice;
                    m.Descrizione = item.Descrizione;
                    result.Add(m);
                }
            }
            return result;
        }

        public ObservableCollection<Tabelle> GetCaricaPresenzecodici()
        {
            return CaricaPresenzecodici();
        }

        private ObservableCollection<GpCodiciOrarioDettaglio> CaricaListaGPGPCodiciOrarioDettaglio(int idgpcodiceorario)
        {
            ObservableCollection<GpCodiciOrarioDettaglio> result = new ObservableCollection<GpCodiciOrarioDettaglio>();
            using (var context = new LibreriaDBContext())
            {
                // Include loads the linked attendance code in the same query, so
                // item.presenzecodici can be read below.
                foreach (var item in context.gpcodiciorariodettaglio.Include("presenzecodici").Where(z => z.IdGpCodiciOrario == idgpcodiceorario))
                {
                    GpCodiciOrarioDettaglio m = new GpCodiciOrarioDettaglio();
                    GestioneDB.CopiaProprieta(item, m);
                    // Set after CopiaProprieta, so the value kept on the model is the one from the
                    // linked attendance code.
                    m.DescrizionePresenze = item.presenzecodici.Descrizione;
                    result.Add(m);
                }
                
            }
            return result;
        }

        public ObservableCollection<GpCodiciOrarioDettaglio> GetListaGPCodiciOrarioDettaglio(int idgpcodiceorario)
        {
            return CaricaListaGPGPCodiciOrarioDettaglio(idgpcodiceorario);
        }

        public void AggiornaCodiceOrarioDettaglio(GpCodiciOrarioDettaglio TGPCodiciOrarioDettaglio)
        {
            using (var context = new LibreriaDBContext())
            {
                // Same insert-or-update path as AggiornaCodiceOrario: an Id that matches no row
                // adds a new row, and the Id is written back only after SaveChanges.
                gpcodiciorariodettaglio modello = context.gpcodiciorariodettaglio.FirstOrDefault(z => z.Id == TGPCodiciOrarioDettaglio.Id);
                if (modello == null)
                {
                    modello = new gpcodiciorariodettaglio();
                    context.gpcodiciorariodettaglio.Add(modello);
                }
                GestioneDB.CopiaProprieta(TGPCodiciOrarioDettaglio, modello);
                context.SaveChanges();
                TGPCodiciOrarioDettaglio.Id = modello.Id;
            }
        }

        public void CancellaCodiceOrarioDettaglio(GpCodiciOrarioDettaglio TGPCodiciOrarioDettaglio)
        {
            using (var context = new LibreriaDBContext())
            {
                // A detail whose Id matches no row is ignored without error, and no save is made.
                gpcodiciorariodettaglio cancella = context.gpcodiciorariodettaglio.FirstOrDefault(z => z.Id == TGPCodiciOrarioDettaglio.Id);
                if (cancella != null)
                {
                    context.gpcodiciorariodettaglio.Remove(cancella);
                    context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Only Id and Descrizione are copied, so Codice stays unset on these items; the list is
        /// then sorted by Descrizione into a new collection.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaCentriCosto()
        {
            ObservableCollection<Tabelle> result = new ObservableCollection<Tabelle>();
            using (var context = new LibreriaDBContext())
            {
                foreach (var item in context.centricosto)
                {
                    Tabelle modelloa = new Tabelle();
                    modelloa.Id = item.Id;
                    modelloa.Descrizione = item.Descrizione;
                    result.Add(modelloa);
                }
            }
            var ordinata = new ObservableCollection<Tabelle>(result.OrderBy(z => z.Descrizione));
            return ordinata;
        }
        /// <summary>
        /// Assigns a work-time code to the active contracts of a cost centre. A contract counts as
        /// active when bridator variant has no end date and it has no dismissal date. Only contracts
        /// that already have at least one gprapportilavoro row and lack this code get a new row,
        /// flagged swTipoOrarioAlternativo.
        /// </summary>
        public void AggiornaCodiceOrarioCentroCosto(int idcentrocosto, int idcodiceorario)
        {
            using (var context = new LibreriaDBContext())
            {
                // All gprapportilavoro rows are loaded into memory once, so the per-contract
                // checks in the loop filter this list instead of querying again.
                var lista = context.gprapportilavoro.ToList();
                List<gprapportilavoro> nuova = new List<gprapportilavoro>();
                // Joins each contract variant with its contract and keeps only those in this cost
                // centre whose variant has no DataFine and whose contract has no
                // DataLicenziamento.
                var risultato = from Trlv in context.rapportilavorovarianti
                                join Trl in context.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                                where Trlv.IdCentroCosto == idcentrocosto
                                where Trlv.DataFine == null
                                where Trl.DataLicenziamento == null
                                select new { Trlv.IdRapportoLavoro };
              
                // New rows are collected in nuova and added only after this loop ends, so nothing
                // is saved while risultato is still being read.
                foreach (var record in risultato)
                {
                    var esistente = lista.Where(z => z.IdRapportiLavoro == record.IdRapportoLavoro).ToList();
                    // A contract with no existing rows at all is skipped rather than given bridator
                    // first row.
                    if(esistente.Count() > 0)
                    { 
                        var esistente2 = esistente.FirstOrDefault(z => z.IdGPCodiciOrario == idcodiceorario);
                        // Example: contract 7 already has rows for codes 2 and 5. With
                        // idcodiceorario 5 nothing is added; with idcodiceorario 3, a row (7, 3,
                        // swTipoOrarioAlternativo true) goes into nuova.
                        if (esistente2 == null) nuova.Add(new gprapportilavoro() { IdRapportiLavoro = record.IdRapportoLavoro, IdGPCodiciOrario = idcodiceorario, swTipoOrarioAlternativo = true });
                    }
                }
                foreach(var item in nuova)
                {
                    context.gprapportilavoro.Add(item);
                    // SaveChanges runs once for each added row, so each insert is its own save,
                    // and rows saved before a failing one stay in the database.
                    context.SaveChanges();
                }
            }
        }
    }
}
