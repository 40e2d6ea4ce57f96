/*
 * Reads and writes discount/supplement rows and department rows through LibreriaDBContext, with a
 * new short-lived context for each call. The two load methods build a new model object for each
 * entity, pass both to GestioneDB.CopiaProprieta, and return the results in an
 * ObservableCollection that the UI can bind to. The public Get methods only forward to those
 * loaders. Saving and deleting look the row up again by Id in a fresh context, so the caller's
 * model object is never attached to a context.
 */
using Libreria;
using Libreria.Model;
using ScontiSupplementi.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;

namespace ScontiSupplementi.DataAccess
{
    public class ScontiSupplementiProvider
    {
        public ScontiSupplementiProvider()
        {

        }
        /// <summary>
        /// Each load opens and disposes bridator own context, so returned objects are detached copies,
        /// not tracked entities.
        /// </summary>
        private ObservableCollection<Reparti> CaricaReparti()
        {
            ObservableCollection<Reparti> listax = new ObservableCollection<Reparti>();

            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                foreach (reparti z in con.reparti)
                {
                    Reparti m = new Reparti();
                    GestioneDB.CopiaProprieta(z, m);
                    listax.Add(m);
                }
            }
            return listax;
        }

        private ObservableCollection<Scontisupplementi> CaricaScontiSupplementi()
        {
            ObservableCollection<Scontisupplementi> listax = new ObservableCollection<Scontisupplementi>();

            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                foreach (scontisupplementi z in con.scontisupplementi)
                {
                    Scontisupplementi m = new Scontisupplementi();
                    GestioneDB.CopiaProprieta(z, m);
                    listax.Add(m);
                }
            }
            return listax;
        }

        public ObservableCollection<Scontisupplementi> GetCaricaScontiSupplementi()
        {
            return CaricaScontiSupplementi();
        }

        public ObservableCollection<Reparti> GetCaricaReparti()
        {
            return CaricaReparti();
        }

        /// <summary>
        /// Works as an upsert keyed on Id. If no row has that Id, a new entity is added to the set
        /// and filled; otherwise the row that was found is filled from the model. A single
        /// SaveChanges then writes either case.
        /// </summary>
        public void AggiornaScontiSupplementi(Scontisupplementi TScontisupplementi)
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {

                scontisupplementi DC_Scontisupplementi = con.scontisupplementi.FirstOrDefault(z => z.Id == TScontisupplementi.Id);

                if (DC_Scontisupplementi == null)
                {
                    DC_Scontisupplementi = new scontisupplementi();
                    con.scontisupplementi.Add(DC_Scontisupplementi);
                }

                GestioneDB.CopiaProprieta(TScontisupplementi, DC_Scontisupplementi);

                con.SaveChanges();
                // After SaveChanges the entity's Id is copied back to the model. A second save of
                // the same object then finds the row and updates it instead of adding another.
                TScontisupplementi.Id = DC_Scontisupplementi.Id;
            }
        }

        public void CancellaScontiSupplementi(Scontisupplementi TScontisupplementi)
        {
            using (LibreriaDBContext con = new LibreriaDBContext())
            {
                scontisupplementi DC_Scontisupplementi = con.scontisupplementi.FirstOrDefault(z => z.Id == TScontisupplementi.Id);
                // If the row is already gone, the call does nothing. Deleting twice, or deleting
                // an item that was never saved, ends quietly without touching the database.
                if (DC_Scontisupplementi != null)
                {
                    con.Remove(DC_Scontisupplementi);
                    con.SaveChanges();
                }
            }
        }
    }
}
