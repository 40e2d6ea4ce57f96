/*
 * Moves rows between the livelliretribuzionianpal table of LibreriaFilesContext and
 * LivelliRetribuzioniAnpal model objects. SalvaDati replaces the whole table with the given list,
 * and GetLivelliRetribuzioni reads every row back into a new observable collection. Each call
 * opens and disposes its own context, so no state is shared between calls.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LivelliRetribuzioniANPAL.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace LivelliRetribuzioniANPAL.DataAccess
{
    public class LivelliRetribuzioniANPALProvider
    {
        public LivelliRetribuzioniANPALProvider()
        {

        }

        /// <summary>
        /// Replace-all semantics: an empty list leaves the table empty, and no existing row is
        /// matched or updated in place.
        /// </summary>
        internal void SalvaDati(List<Model.LivelliRetribuzioniAnpal> livelli)
        {
            using (LibreriaFilesContext dati = new LibreriaFilesContext())
            {
                var vecchiolivelli = from livs in dati.livelliretribuzionianpal
                                     select livs;
                foreach (livelliretribuzionianpal vecchiolivello in vecchiolivelli)
                    dati.livelliretribuzionianpal.Remove(vecchiolivello);
                // Commits the deletions before any new row is added, so old and new rows are never
                // pending together.
                dati.SaveChanges();
                foreach (LivelliRetribuzioniAnpal livello in livelli)
                {
                    livelliretribuzionianpal livellonew = new livelliretribuzionianpal();
                    // Each new entity is filled from the incoming model object through
                    // GestioneDB.CopiaProprieta.
                    GestioneDB.CopiaProprieta(livello, livellonew);
                    dati.livelliretribuzionianpal.Add(livellonew);
                }
                GestioneDB.Salvadati(dati);
            }
        }

        internal ObservableCollection<LivelliRetribuzioniAnpal> GetLivelliRetribuzioni()
        {
            ObservableCollection<LivelliRetribuzioniAnpal> livelli = new ObservableCollection<LivelliRetribuzioniAnpal>();
            
            using (LibreriaFilesContext dati = new LibreriaFilesContext())
            {
                var vecchiolivelli = from livs in dati.livelliretribuzionianpal
                                     select livs;
                LivelliRetribuzioniAnpal leggilivello = null;
                // The query runs while the context is still open; an empty table yields an empty
                // collection.
                foreach (livelliretribuzionianpal vecchiolivello in vecchiolivelli)
                {
                    leggilivello = new LivelliRetribuzioniAnpal();
                    GestioneDB.CopiaProprieta(vecchiolivello, leggilivello);
                    livelli.Add(leggilivello);
                }

            }
            return livelli;
        }
    }
}
